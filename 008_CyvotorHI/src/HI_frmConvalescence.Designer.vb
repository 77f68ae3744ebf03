<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HI_frmConvalescence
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HI_frmConvalescence))
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvList = New Cyvotor.Libs.JS_GridX
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.SuperTabControl2 = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvDetail = New Cyvotor.Libs.JS_GridX
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem
        Me.btnEmp = New DevComponents.DotNetBar.ButtonItem
        Me.btnCalc = New DevComponents.DotNetBar.ButtonItem
        Me.Label2 = New System.Windows.Forms.Label
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx
        Me.cmbBankID = New Cyvotor.Libs.JS_ComboEx
        Me.cmbPeriodID = New Cyvotor.Libs.JS_ComboEx
        Me.btnID = New Cyvotor.Libs.JS_Button
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label
        Me.btnRead = New Cyvotor.Libs.JS_Button
        Me.nudLaborCount = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label
        Me.nudSalaryInsurSum = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudLaborFemale = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label
        Me.txtDocumentID = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label
        Me.cldDocumentDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label
        Me.txtMemo = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem
        Me.lblRowID = New DevComponents.DotNetBar.LabelItem
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.SuperTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl2.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudLaborCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSalaryInsurSum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLaborFemale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddEnable = True
        Me.JS_ActionBar1.AddImage = CType(resources.GetObject("JS_ActionBar1.AddImage"), System.Drawing.Image)
        Me.JS_ActionBar1.AddText = "&Thêm"
        Me.JS_ActionBar1.AddVisible = True
        Me.JS_ActionBar1.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBar1.BarVisible = True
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
        Me.JS_ActionBar1.DelVisible = True
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Left
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Right
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 559)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = True
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(936, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 2
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Location = New System.Drawing.Point(3, 554)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(936, 5)
        Me.Label1.TabIndex = 1
        '
        'SuperTabControl1
        '
        Me.SuperTabControl1.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.SuperTabControl1.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl1.ControlBox.Name = ""
        Me.SuperTabControl1.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl1.ControlBox.MenuBox, Me.SuperTabControl1.ControlBox.CloseBox})
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel2)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel1)
        Me.SuperTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControl1.ItemPadding.Left = 5
        Me.SuperTabControl1.Location = New System.Drawing.Point(3, 3)
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.ReorderTabsEnabled = True
        Me.SuperTabControl1.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl1.SelectedTabIndex = 1
        Me.SuperTabControl1.Size = New System.Drawing.Size(936, 551)
        Me.SuperTabControl1.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl1.TabIndex = 0
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2, Me.lblRowID})
        Me.SuperTabControl1.TabStyle = CType(6, DevComponents.DotNetBar.eSuperTabStyle)
        Me.SuperTabControl1.Text = "SuperTabControl1"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.dgvList)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(936, 528)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.Linen
        Me.dgvList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Me.dgvList.AutoColumnsName = True
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.dgvList.ControlAutoShow = True
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.EnabledTop = True
        Me.dgvList.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.None
        Me.dgvList.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvList.IsHideZero = False
        Me.dgvList.IsMenu = True
        Me.dgvList.IsShow = False
        Me.dgvList.IsUsedID = False
        Me.dgvList.IsUseSearchBar = True
        Me.dgvList.IsUseSummaryBar = False
        Me.dgvList.Location = New System.Drawing.Point(0, 0)
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.Size = New System.Drawing.Size(936, 528)
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvList.SQLException = ""
        Me.dgvList.SQLNoRow = ""
        Me.dgvList.SQLOrder = ""
        Me.dgvList.SQLResult = ""
        Me.dgvList.SQLSelect = ""
        Me.dgvList.SQLWhere = ""
        Me.dgvList.TabIndex = 0
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "1.Danh sách"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.SuperTabControl2)
        Me.SuperTabControlPanel2.Controls.Add(Me.Label2)
        Me.SuperTabControlPanel2.Controls.Add(Me.JS_Panel1)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(936, 528)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        '
        'SuperTabControl2
        '
        Me.SuperTabControl2.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.SuperTabControl2.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl2.ControlBox.Name = ""
        Me.SuperTabControl2.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl2.ControlBox.MenuBox, Me.SuperTabControl2.ControlBox.CloseBox})
        Me.SuperTabControl2.Controls.Add(Me.SuperTabControlPanel3)
        Me.SuperTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControl2.ItemPadding.Left = 5
        Me.SuperTabControl2.Location = New System.Drawing.Point(0, 90)
        Me.SuperTabControl2.Name = "SuperTabControl2"
        Me.SuperTabControl2.ReorderTabsEnabled = True
        Me.SuperTabControl2.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl2.SelectedTabIndex = 0
        Me.SuperTabControl2.Size = New System.Drawing.Size(936, 438)
        Me.SuperTabControl2.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl2.TabIndex = 2
        Me.SuperTabControl2.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem3, Me.btnEmp, Me.btnCalc})
        Me.SuperTabControl2.TabStyle = CType(1, DevComponents.DotNetBar.eSuperTabStyle)
        Me.SuperTabControl2.Text = "SuperTabControl2"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.dgvDetail)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(936, 414)
        Me.SuperTabControlPanel3.TabIndex = 1
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem3
        '
        'dgvDetail
        '
        Me.dgvDetail.AllowUserToAddRows = False
        Me.dgvDetail.AllowUserToDeleteRows = False
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.Linen
        Me.dgvDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle24
        Me.dgvDetail.AutoColumnsName = True
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.dgvDetail.ControlAutoShow = True
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDetail.DefaultCellStyle = DataGridViewCellStyle26
        Me.dgvDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDetail.EnabledTop = True
        Me.dgvDetail.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
        Me.dgvDetail.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvDetail.IsHideZero = False
        Me.dgvDetail.IsMenu = True
        Me.dgvDetail.IsShow = False
        Me.dgvDetail.IsUsedID = False
        Me.dgvDetail.IsUseSearchBar = False
        Me.dgvDetail.IsUseSummaryBar = True
        Me.dgvDetail.Location = New System.Drawing.Point(0, 0)
        Me.dgvDetail.LockedEdit = True
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.ShowRowNumber = True
        Me.dgvDetail.Size = New System.Drawing.Size(936, 414)
        Me.dgvDetail.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvDetail.SQLException = ""
        Me.dgvDetail.SQLNoRow = ""
        Me.dgvDetail.SQLOrder = ""
        Me.dgvDetail.SQLResult = ""
        Me.dgvDetail.SQLSelect = ""
        Me.dgvDetail.SQLWhere = ""
        Me.dgvDetail.TabIndex = 0
        '
        'SuperTabItem3
        '
        Me.SuperTabItem3.AttachedControl = Me.SuperTabControlPanel3
        Me.SuperTabItem3.GlobalItem = False
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "Nhân viên"
        '
        'btnEmp
        '
        Me.btnEmp.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnEmp.Image = My.Resources.Resources.Users
        Me.btnEmp.Name = "btnEmp"
        Me.btnEmp.Text = "3.Chọn Nhân viên"
        '
        'btnCalc
        '
        Me.btnCalc.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnCalc.Image = My.Resources.Resources.Calculator16
        Me.btnCalc.Name = "btnCalc"
        Me.btnCalc.Text = "4.Tính"
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(0, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(936, 5)
        Me.Label2.TabIndex = 1
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel1.Controls.Add(Me.cmbBankID)
        Me.JS_Panel1.Controls.Add(Me.cmbPeriodID)
        Me.JS_Panel1.Controls.Add(Me.btnID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.btnRead)
        Me.JS_Panel1.Controls.Add(Me.nudLaborCount)
        Me.JS_Panel1.Controls.Add(Me.JS_Label10)
        Me.JS_Panel1.Controls.Add(Me.nudSalaryInsurSum)
        Me.JS_Panel1.Controls.Add(Me.nudLaborFemale)
        Me.JS_Panel1.Controls.Add(Me.JS_Label9)
        Me.JS_Panel1.Controls.Add(Me.JS_Label8)
        Me.JS_Panel1.Controls.Add(Me.txtDocumentID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.cldDocumentDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.txtMemo)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(936, 85)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'cmbBranchID
        '
        Me.cmbBranchID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBranchID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbBranchID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.Class = "TextBoxBorder"
        Me.cmbBranchID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbBranchID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbBranchID.ColumnHeadersVisible = True
        Me.cmbBranchID.ColumnShow = CType(2, Byte)
        Me.cmbBranchID.FillterVisible = False
        Me.cmbBranchID.FocusHighlightEnabled = True
        Me.cmbBranchID.IsASCII = True
        Me.cmbBranchID.IsEmbed = False
        Me.cmbBranchID.Location = New System.Drawing.Point(505, 32)
        Me.cmbBranchID.LockedEdit = True
        Me.cmbBranchID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbBranchID.Name = "cmbBranchID"
        Me.cmbBranchID.PreventEnterBeep = True
        Me.cmbBranchID.SelectedIndex = -1
        Me.cmbBranchID.SelectedValue = ""
        Me.cmbBranchID.Size = New System.Drawing.Size(84, 20)
        Me.cmbBranchID.SQLSearchID = Nothing
        Me.cmbBranchID.SQLValueMember = Nothing
        Me.cmbBranchID.TabIndex = 10
        '
        'cmbBankID
        '
        Me.cmbBankID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBankID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBankID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbBankID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBankID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBankID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBankID.Border.Class = "TextBoxBorder"
        Me.cmbBankID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbBankID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbBankID.ColumnHeadersVisible = True
        Me.cmbBankID.ColumnShow = CType(2, Byte)
        Me.cmbBankID.FillterVisible = False
        Me.cmbBankID.FocusHighlightEnabled = True
        Me.cmbBankID.IsASCII = True
        Me.cmbBankID.IsEmbed = False
        Me.cmbBankID.Location = New System.Drawing.Point(339, 32)
        Me.cmbBankID.LockedEdit = True
        Me.cmbBankID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbBankID.Name = "cmbBankID"
        Me.cmbBankID.PreventEnterBeep = True
        Me.cmbBankID.SelectedIndex = -1
        Me.cmbBankID.SelectedValue = ""
        Me.cmbBankID.Size = New System.Drawing.Size(90, 20)
        Me.cmbBankID.SQLSearchID = Nothing
        Me.cmbBankID.SQLValueMember = Nothing
        Me.cmbBankID.TabIndex = 8
        '
        'cmbPeriodID
        '
        Me.cmbPeriodID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPeriodID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbPeriodID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID.Border.Class = "TextBoxBorder"
        Me.cmbPeriodID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbPeriodID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbPeriodID.ColumnHeadersVisible = True
        Me.cmbPeriodID.ColumnShow = CType(2, Byte)
        Me.cmbPeriodID.Enabled = False
        Me.cmbPeriodID.FillterVisible = False
        Me.cmbPeriodID.FocusHighlightEnabled = True
        Me.cmbPeriodID.IsASCII = True
        Me.cmbPeriodID.IsEmbed = False
        Me.cmbPeriodID.Location = New System.Drawing.Point(94, 32)
        Me.cmbPeriodID.LockedEdit = False
        Me.cmbPeriodID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPeriodID.Name = "cmbPeriodID"
        Me.cmbPeriodID.PreventEnterBeep = True
        Me.cmbPeriodID.SelectedIndex = -1
        Me.cmbPeriodID.SelectedValue = ""
        Me.cmbPeriodID.Size = New System.Drawing.Size(146, 20)
        Me.cmbPeriodID.SQLSearchID = Nothing
        Me.cmbPeriodID.SQLValueMember = Nothing
        Me.cmbPeriodID.TabIndex = 6
        '
        'btnID
        '
        Me.btnID.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnID.ColorTable = CType(8, DevComponents.DotNetBar.eButtonColor)
        Me.btnID.Location = New System.Drawing.Point(221, 11)
        Me.btnID.LockedEdit = True
        Me.btnID.Name = "btnID"
        Me.btnID.Size = New System.Drawing.Size(18, 18)
        Me.btnID.Style = CType(6, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnID.TabIndex = 2
        Me.btnID.TabStop = False
        Me.btnID.Tag2 = Nothing
        Me.btnID.Text = "#"
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(246, 32)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 7
        Me.JS_Label5.Text = "T.K Ngân hàng:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(78, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 5
        Me.JS_Label1.Text = "Kỳ tính lương:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(439, 32)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(63, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 9
        Me.JS_Label7.Text = "Chi nhánh:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'btnRead
        '
        Me.btnRead.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRead.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnRead.Location = New System.Drawing.Point(819, 10)
        Me.btnRead.LockedEdit = True
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(20, 20)
        Me.btnRead.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnRead.Symbol = ChrW(61666)
        Me.btnRead.SymbolSize = 12.0!
        Me.btnRead.TabIndex = 15
        Me.btnRead.TabStop = False
        Me.btnRead.Tag2 = Nothing
        '
        'nudLaborCount
        '
        Me.nudLaborCount.DecimalPlaces = 2
        Me.nudLaborCount.FocusColor = System.Drawing.Color.Yellow
        Me.nudLaborCount.Location = New System.Drawing.Point(696, 10)
        Me.nudLaborCount.LockedEdit = True
        Me.nudLaborCount.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudLaborCount.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudLaborCount.Name = "nudLaborCount"
        Me.nudLaborCount.Size = New System.Drawing.Size(120, 20)
        Me.nudLaborCount.TabIndex = 14
        Me.nudLaborCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudLaborCount.ThousandsSeparator = True
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label10.GradientRightToLeft = False
        Me.JS_Label10.Location = New System.Drawing.Point(598, 10)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(96, 20)
        Me.JS_Label10.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.TabIndex = 13
        Me.JS_Label10.Text = "Tổng số lao động:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
        '
        'nudSalaryInsurSum
        '
        Me.nudSalaryInsurSum.DecimalPlaces = 2
        Me.nudSalaryInsurSum.FocusColor = System.Drawing.Color.Yellow
        Me.nudSalaryInsurSum.Location = New System.Drawing.Point(696, 54)
        Me.nudSalaryInsurSum.LockedEdit = True
        Me.nudSalaryInsurSum.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudSalaryInsurSum.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudSalaryInsurSum.Name = "nudSalaryInsurSum"
        Me.nudSalaryInsurSum.Size = New System.Drawing.Size(120, 20)
        Me.nudSalaryInsurSum.TabIndex = 19
        Me.nudSalaryInsurSum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudSalaryInsurSum.ThousandsSeparator = True
        '
        'nudLaborFemale
        '
        Me.nudLaborFemale.DecimalPlaces = 2
        Me.nudLaborFemale.FocusColor = System.Drawing.Color.Yellow
        Me.nudLaborFemale.Location = New System.Drawing.Point(696, 32)
        Me.nudLaborFemale.LockedEdit = True
        Me.nudLaborFemale.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudLaborFemale.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudLaborFemale.Name = "nudLaborFemale"
        Me.nudLaborFemale.Size = New System.Drawing.Size(120, 20)
        Me.nudLaborFemale.TabIndex = 17
        Me.nudLaborFemale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudLaborFemale.ThousandsSeparator = True
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label9.GradientRightToLeft = False
        Me.JS_Label9.Location = New System.Drawing.Point(598, 54)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(96, 20)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 18
        Me.JS_Label9.Text = "Tổng quỹ lương:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label9.UseGradient = False
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(598, 32)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(96, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 16
        Me.JS_Label8.Text = "Số lao động nữ:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        '
        'txtDocumentID
        '
        Me.txtDocumentID.BackColor = System.Drawing.SystemColors.Window
        Me.txtDocumentID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDocumentID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.Class = "TextBoxBorder"
        Me.txtDocumentID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDocumentID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDocumentID.FocusHighlightEnabled = True
        Me.txtDocumentID.IsASCII = False
        Me.txtDocumentID.Location = New System.Drawing.Point(94, 10)
        Me.txtDocumentID.LockedEdit = True
        Me.txtDocumentID.Name = "txtDocumentID"
        Me.txtDocumentID.PreventEnterBeep = True
        Me.txtDocumentID.Size = New System.Drawing.Size(146, 20)
        Me.txtDocumentID.TabIndex = 1
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(78, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 0
        Me.JS_Label3.Text = "Số đề nghị:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'cldDocumentDate
        '
        Me.cldDocumentDate.Format = "dd/MM/yyyy"
        Me.cldDocumentDate.Enabled = False
        Me.cldDocumentDate.Location = New System.Drawing.Point(339, 10)
        Me.cldDocumentDate.LockedEdit = True
        Me.cldDocumentDate.Name = "cldDocumentDate"
        Me.cldDocumentDate.Size = New System.Drawing.Size(90, 20)
        Me.cldDocumentDate.TabIndex = 4
        Me.cldDocumentDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(246, 10)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 3
        Me.JS_Label4.Text = "Ngày lập:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'txtMemo
        '
        Me.txtMemo.BackColor = System.Drawing.SystemColors.Window
        Me.txtMemo.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemo.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMemo.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemo.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemo.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemo.Border.Class = "TextBoxBorder"
        Me.txtMemo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMemo.FocusHighlightEnabled = True
        Me.txtMemo.IsASCII = False
        Me.txtMemo.Location = New System.Drawing.Point(94, 54)
        Me.txtMemo.LockedEdit = True
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.PreventEnterBeep = True
        Me.txtMemo.Size = New System.Drawing.Size(495, 20)
        Me.txtMemo.TabIndex = 12
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(78, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 11
        Me.JS_Label2.Text = "Diễn giải:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "2.Chi Tiết"
        '
        'lblRowID
        '
        Me.lblRowID.BackColor = System.Drawing.Color.Transparent
        Me.lblRowID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRowID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblRowID.Name = "lblRowID"
        Me.lblRowID.Stretch = True
        Me.lblRowID.Text = "ABC"
        '
        'HI_frmConvalescence
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(942, 588)
        Me.Controls.Add(Me.SuperTabControl1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "HI_frmConvalescence"
        Me.Text = "Đề nghị trợ cấp nghỉ  DSPHSK sau thai sản"
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.SuperTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl2.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.nudLaborCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSalaryInsurSum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLaborFemale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SuperTabControl1 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem2 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvList As Cyvotor.Libs.JS_GridX
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents lblRowID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents SuperTabControl2 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvDetail As Cyvotor.Libs.JS_GridX
    Friend WithEvents SuperTabItem3 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents txtMemo As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnEmp As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnRead As Cyvotor.Libs.JS_Button
    Friend WithEvents nudLaborCount As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label10 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudSalaryInsurSum As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudLaborFemale As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label9 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label8 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDocumentID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldDocumentDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnID As Cyvotor.Libs.JS_Button
    Friend WithEvents btnCalc As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cmbBranchID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents cmbBankID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents cmbPeriodID As Cyvotor.Libs.JS_ComboEx
End Class
