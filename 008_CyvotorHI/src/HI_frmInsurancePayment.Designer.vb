<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HI_frmInsurancePayment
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HI_frmInsurancePayment))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.SuperTabControl2 = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvDetail = New Cyvotor.Libs.JS_GridX
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem
        Me.btnData = New DevComponents.DotNetBar.ButtonItem
        Me.btnEmp = New DevComponents.DotNetBar.ButtonItem
        Me.Label2 = New System.Windows.Forms.Label
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx
        Me.cmbPaymentPeriodID = New Cyvotor.Libs.JS_ComboEx
        Me.cmbSalaryPeriodID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label
        Me.JS_Button1 = New Cyvotor.Libs.JS_Button
        Me.btnCalc = New Cyvotor.Libs.JS_Button
        Me.nudPaymentAmt = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label
        Me.nudBeginBalAmt = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label
        Me.nudPayableAmt = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudRetainedAmt = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label
        Me.txtPayer = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label
        Me.txtPaymentID = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label
        Me.cldPaymentDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label
        Me.txtMemo = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvList = New Cyvotor.Libs.JS_GridX
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem
        Me.lblMRowID = New DevComponents.DotNetBar.LabelItem
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.SuperTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl2.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudPaymentAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudBeginBalAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPayableAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRetainedAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 559)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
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
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2, Me.lblMRowID})
        Me.SuperTabControl1.TabStyle = CType(6, DevComponents.DotNetBar.eSuperTabStyle)
        Me.SuperTabControl1.Text = "SuperTabControl1"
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
        Me.SuperTabControl2.Location = New System.Drawing.Point(0, 112)
        Me.SuperTabControl2.Name = "SuperTabControl2"
        Me.SuperTabControl2.ReorderTabsEnabled = True
        Me.SuperTabControl2.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl2.SelectedTabIndex = 0
        Me.SuperTabControl2.Size = New System.Drawing.Size(936, 416)
        Me.SuperTabControl2.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl2.TabIndex = 2
        Me.SuperTabControl2.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem3, Me.btnData, Me.btnEmp})
        Me.SuperTabControl2.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.SuperTabControl2.Text = "SuperTabControl2"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.dgvDetail)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(936, 393)
        Me.SuperTabControlPanel3.TabIndex = 1
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem3
        '
        'dgvDetail
        '
        Me.dgvDetail.AllowUserToAddRows = False
        Me.dgvDetail.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Linen
        Me.dgvDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDetail.AutoColumnsName = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDetail.ControlAutoShow = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDetail.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDetail.EnabledTop = True
        Me.dgvDetail.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvDetail.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvDetail.IsFindAuto = True
        Me.dgvDetail.IsHideZero = False
        Me.dgvDetail.IsMenu = True
        Me.dgvDetail.IsSearchBarEnable = True
        Me.dgvDetail.IsShow = False
        Me.dgvDetail.IsUseAdvMenu = False
        Me.dgvDetail.IsUsedID = False
        Me.dgvDetail.IsUseSearchBar = False
        Me.dgvDetail.IsUseSummaryBar = True
        Me.dgvDetail.Location = New System.Drawing.Point(0, 0)
        Me.dgvDetail.LockedEdit = True
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.ShowRowNumber = True
        Me.dgvDetail.Size = New System.Drawing.Size(936, 393)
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
        'btnData
        '
        Me.btnData.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnData.Name = "btnData"
        Me.btnData.Symbol = ChrW(&HF0CA)
        Me.btnData.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnData.SymbolSize = 12.0!
        Me.btnData.Text = "4.Đọc dữ liệu"
        '
        'btnEmp
        '
        Me.btnEmp.BeginGroup = True
        Me.btnEmp.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnEmp.Name = "btnEmp"
        Me.btnEmp.Symbol = ChrW(&HF019)
        Me.btnEmp.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnEmp.SymbolSize = 12.0!
        Me.btnEmp.Text = "3.Chọn Nhân viên"
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(0, 107)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(936, 5)
        Me.Label2.TabIndex = 1
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel1.Controls.Add(Me.cmbPaymentPeriodID)
        Me.JS_Panel1.Controls.Add(Me.cmbSalaryPeriodID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label11)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.JS_Button1)
        Me.JS_Panel1.Controls.Add(Me.btnCalc)
        Me.JS_Panel1.Controls.Add(Me.nudPaymentAmt)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.nudBeginBalAmt)
        Me.JS_Panel1.Controls.Add(Me.JS_Label10)
        Me.JS_Panel1.Controls.Add(Me.nudPayableAmt)
        Me.JS_Panel1.Controls.Add(Me.nudRetainedAmt)
        Me.JS_Panel1.Controls.Add(Me.JS_Label9)
        Me.JS_Panel1.Controls.Add(Me.JS_Label8)
        Me.JS_Panel1.Controls.Add(Me.txtPayer)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.txtPaymentID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.cldPaymentDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.txtMemo)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(936, 107)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'cmbBranchID
        '
        Me.cmbBranchID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbBranchID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbBranchID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.Class = "TextBoxBorder"
        Me.cmbBranchID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbBranchID.Cached = Nothing
        Me.cmbBranchID.CacheID = Nothing
        Me.cmbBranchID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbBranchID.ColumnHeadersVisible = True
        Me.cmbBranchID.ColumnShow = CType(2, Byte)
        Me.cmbBranchID.FillterVisible = False
        Me.cmbBranchID.FocusHighlightEnabled = True
        Me.cmbBranchID.iAllow = CType(0, Byte)
        Me.cmbBranchID.iOption = CType(0, Byte)
        Me.cmbBranchID.IsASCII = True
        Me.cmbBranchID.IsEmbed = False
        Me.cmbBranchID.IsUseSP = False
        Me.cmbBranchID.Location = New System.Drawing.Point(459, 31)
        Me.cmbBranchID.LockedEdit = True
        Me.cmbBranchID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbBranchID.Name = "cmbBranchID"
        Me.cmbBranchID.PreventEnterBeep = True
        Me.cmbBranchID.RowHeadersVisible = True
        Me.cmbBranchID.SelectedIndex = -1
        Me.cmbBranchID.SelectedValue = ""
        Me.cmbBranchID.Size = New System.Drawing.Size(84, 20)
        Me.cmbBranchID.SQLSearchID = Nothing
        Me.cmbBranchID.SQLTableName = ""
        Me.cmbBranchID.SQLValueMember = Nothing
        Me.cmbBranchID.TabIndex = 9
        '
        'cmbPaymentPeriodID
        '
        Me.cmbPaymentPeriodID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbPaymentPeriodID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPaymentPeriodID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbPaymentPeriodID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPaymentPeriodID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPaymentPeriodID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPaymentPeriodID.Border.Class = "TextBoxBorder"
        Me.cmbPaymentPeriodID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbPaymentPeriodID.Cached = Nothing
        Me.cmbPaymentPeriodID.CacheID = Nothing
        Me.cmbPaymentPeriodID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbPaymentPeriodID.ColumnHeadersVisible = True
        Me.cmbPaymentPeriodID.ColumnShow = CType(2, Byte)
        Me.cmbPaymentPeriodID.FillterVisible = False
        Me.cmbPaymentPeriodID.FocusHighlightEnabled = True
        Me.cmbPaymentPeriodID.iAllow = CType(0, Byte)
        Me.cmbPaymentPeriodID.iOption = CType(0, Byte)
        Me.cmbPaymentPeriodID.IsASCII = True
        Me.cmbPaymentPeriodID.IsEmbed = False
        Me.cmbPaymentPeriodID.IsUseSP = False
        Me.cmbPaymentPeriodID.Location = New System.Drawing.Point(293, 10)
        Me.cmbPaymentPeriodID.LockedEdit = True
        Me.cmbPaymentPeriodID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPaymentPeriodID.Name = "cmbPaymentPeriodID"
        Me.cmbPaymentPeriodID.PreventEnterBeep = True
        Me.cmbPaymentPeriodID.RowHeadersVisible = True
        Me.cmbPaymentPeriodID.SelectedIndex = -1
        Me.cmbPaymentPeriodID.SelectedValue = ""
        Me.cmbPaymentPeriodID.Size = New System.Drawing.Size(90, 20)
        Me.cmbPaymentPeriodID.SQLSearchID = Nothing
        Me.cmbPaymentPeriodID.SQLTableName = ""
        Me.cmbPaymentPeriodID.SQLValueMember = Nothing
        Me.cmbPaymentPeriodID.TabIndex = 3
        '
        'cmbSalaryPeriodID
        '
        Me.cmbSalaryPeriodID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbSalaryPeriodID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryPeriodID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbSalaryPeriodID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryPeriodID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryPeriodID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSalaryPeriodID.Border.Class = "TextBoxBorder"
        Me.cmbSalaryPeriodID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbSalaryPeriodID.Cached = Nothing
        Me.cmbSalaryPeriodID.CacheID = Nothing
        Me.cmbSalaryPeriodID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbSalaryPeriodID.ColumnHeadersVisible = True
        Me.cmbSalaryPeriodID.ColumnShow = CType(2, Byte)
        Me.cmbSalaryPeriodID.FillterVisible = False
        Me.cmbSalaryPeriodID.FocusHighlightEnabled = True
        Me.cmbSalaryPeriodID.iAllow = CType(0, Byte)
        Me.cmbSalaryPeriodID.iOption = CType(0, Byte)
        Me.cmbSalaryPeriodID.IsASCII = True
        Me.cmbSalaryPeriodID.IsEmbed = False
        Me.cmbSalaryPeriodID.IsUseSP = False
        Me.cmbSalaryPeriodID.Location = New System.Drawing.Point(94, 10)
        Me.cmbSalaryPeriodID.LockedEdit = True
        Me.cmbSalaryPeriodID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbSalaryPeriodID.Name = "cmbSalaryPeriodID"
        Me.cmbSalaryPeriodID.PreventEnterBeep = True
        Me.cmbSalaryPeriodID.RowHeadersVisible = True
        Me.cmbSalaryPeriodID.SelectedIndex = -1
        Me.cmbSalaryPeriodID.SelectedValue = ""
        Me.cmbSalaryPeriodID.Size = New System.Drawing.Size(100, 20)
        Me.cmbSalaryPeriodID.SQLSearchID = Nothing
        Me.cmbSalaryPeriodID.SQLTableName = ""
        Me.cmbSalaryPeriodID.SQLValueMember = Nothing
        Me.cmbSalaryPeriodID.TabIndex = 1
        '
        'JS_Label11
        '
        Me.JS_Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label11.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label11.GradientRightToLeft = False
        Me.JS_Label11.Location = New System.Drawing.Point(200, 10)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label11.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.TabIndex = 2
        Me.JS_Label11.Text = "Kỳ tính nộp BH:"
        Me.JS_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label11.UseGradient = False
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(393, 31)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(63, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 8
        Me.JS_Label7.Text = "Chi nhánh:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'JS_Button1
        '
        Me.JS_Button1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.JS_Button1.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.JS_Button1.Location = New System.Drawing.Point(763, 10)
        Me.JS_Button1.LockedEdit = True
        Me.JS_Button1.Name = "JS_Button1"
        Me.JS_Button1.Size = New System.Drawing.Size(20, 20)
        Me.JS_Button1.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.JS_Button1.Symbol = ChrW(&HF0E2)
        Me.JS_Button1.SymbolSize = 12.0!
        Me.JS_Button1.TabIndex = 16
        Me.JS_Button1.Tag2 = Nothing
        '
        'btnCalc
        '
        Me.btnCalc.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCalc.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnCalc.Location = New System.Drawing.Point(763, 31)
        Me.btnCalc.LockedEdit = True
        Me.btnCalc.Name = "btnCalc"
        Me.btnCalc.Size = New System.Drawing.Size(20, 20)
        Me.btnCalc.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnCalc.Symbol = ChrW(&HF0E2)
        Me.btnCalc.SymbolSize = 12.0!
        Me.btnCalc.TabIndex = 19
        Me.btnCalc.Tag2 = Nothing
        '
        'nudPaymentAmt
        '
        Me.nudPaymentAmt.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudPaymentAmt.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudPaymentAmt.DecimalPlaces = 2
        Me.nudPaymentAmt.FocusColor = System.Drawing.Color.Yellow
        Me.nudPaymentAmt.Location = New System.Drawing.Point(640, 76)
        Me.nudPaymentAmt.LockedEdit = True
        Me.nudPaymentAmt.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudPaymentAmt.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudPaymentAmt.Name = "nudPaymentAmt"
        Me.nudPaymentAmt.Size = New System.Drawing.Size(120, 20)
        Me.nudPaymentAmt.TabIndex = 23
        Me.nudPaymentAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudPaymentAmt.ThousandsSeparator = True
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(551, 76)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 22
        Me.JS_Label6.Text = "Đã nộp trong kỳ:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'nudBeginBalAmt
        '
        Me.nudBeginBalAmt.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudBeginBalAmt.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudBeginBalAmt.DecimalPlaces = 2
        Me.nudBeginBalAmt.Enabled = False
        Me.nudBeginBalAmt.FocusColor = System.Drawing.Color.Yellow
        Me.nudBeginBalAmt.Location = New System.Drawing.Point(640, 10)
        Me.nudBeginBalAmt.LockedEdit = True
        Me.nudBeginBalAmt.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudBeginBalAmt.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudBeginBalAmt.Name = "nudBeginBalAmt"
        Me.nudBeginBalAmt.Size = New System.Drawing.Size(120, 20)
        Me.nudBeginBalAmt.TabIndex = 15
        Me.nudBeginBalAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudBeginBalAmt.ThousandsSeparator = True
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label10.GradientRightToLeft = False
        Me.JS_Label10.Location = New System.Drawing.Point(551, 10)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label10.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.TabIndex = 14
        Me.JS_Label10.Text = "Số nợ đầu kỳ:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
        '
        'nudPayableAmt
        '
        Me.nudPayableAmt.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudPayableAmt.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudPayableAmt.DecimalPlaces = 2
        Me.nudPayableAmt.Enabled = False
        Me.nudPayableAmt.FocusColor = System.Drawing.Color.Yellow
        Me.nudPayableAmt.Location = New System.Drawing.Point(640, 54)
        Me.nudPayableAmt.LockedEdit = False
        Me.nudPayableAmt.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudPayableAmt.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudPayableAmt.Name = "nudPayableAmt"
        Me.nudPayableAmt.Size = New System.Drawing.Size(120, 20)
        Me.nudPayableAmt.TabIndex = 21
        Me.nudPayableAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudPayableAmt.ThousandsSeparator = True
        '
        'nudRetainedAmt
        '
        Me.nudRetainedAmt.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudRetainedAmt.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudRetainedAmt.DecimalPlaces = 2
        Me.nudRetainedAmt.FocusColor = System.Drawing.Color.Yellow
        Me.nudRetainedAmt.Location = New System.Drawing.Point(640, 31)
        Me.nudRetainedAmt.LockedEdit = True
        Me.nudRetainedAmt.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudRetainedAmt.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudRetainedAmt.Name = "nudRetainedAmt"
        Me.nudRetainedAmt.Size = New System.Drawing.Size(120, 20)
        Me.nudRetainedAmt.TabIndex = 18
        Me.nudRetainedAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRetainedAmt.ThousandsSeparator = True
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label9.GradientRightToLeft = False
        Me.JS_Label9.Location = New System.Drawing.Point(551, 54)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 20
        Me.JS_Label9.Text = "Số tiền phải nộp:"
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
        Me.JS_Label8.Location = New System.Drawing.Point(551, 31)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 17
        Me.JS_Label8.Text = "Số tiền giữ lại:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        '
        'txtPayer
        '
        Me.txtPayer.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtPayer.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPayer.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtPayer.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPayer.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPayer.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPayer.Border.Class = "TextBoxBorder"
        Me.txtPayer.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPayer.FocusHighlightEnabled = True
        Me.txtPayer.IsASCII = False
        Me.txtPayer.Location = New System.Drawing.Point(94, 54)
        Me.txtPayer.LockedEdit = True
        Me.txtPayer.Name = "txtPayer"
        Me.txtPayer.PreventEnterBeep = True
        Me.txtPayer.Size = New System.Drawing.Size(449, 20)
        Me.txtPayer.TabIndex = 11
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(78, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 10
        Me.JS_Label5.Text = "Người chi trả:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'txtPaymentID
        '
        Me.txtPaymentID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtPaymentID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPaymentID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtPaymentID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPaymentID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPaymentID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPaymentID.Border.Class = "TextBoxBorder"
        Me.txtPaymentID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPaymentID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPaymentID.FocusHighlightEnabled = True
        Me.txtPaymentID.IsASCII = False
        Me.txtPaymentID.Location = New System.Drawing.Point(94, 32)
        Me.txtPaymentID.LockedEdit = True
        Me.txtPaymentID.Name = "txtPaymentID"
        Me.txtPaymentID.PreventEnterBeep = True
        Me.txtPaymentID.Size = New System.Drawing.Size(100, 20)
        Me.txtPaymentID.TabIndex = 5
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(78, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 4
        Me.JS_Label3.Text = "Số phiếu chi:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'cldPaymentDate
        '
        '
        '
        '
        Me.cldPaymentDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldPaymentDate.Enabled = False
        Me.cldPaymentDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldPaymentDate.FocusHighlightEnabled = True
        Me.cldPaymentDate.Format = "Short"
        Me.cldPaymentDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldPaymentDate.Location = New System.Drawing.Point(293, 31)
        Me.cldPaymentDate.LockedEdit = True
        Me.cldPaymentDate.Mask = "00/00/0000"
        Me.cldPaymentDate.Name = "cldPaymentDate"
        Me.cldPaymentDate.Size = New System.Drawing.Size(90, 20)
        Me.cldPaymentDate.TabIndex = 7
        Me.cldPaymentDate.Text = "09102014"
        Me.cldPaymentDate.Value = New Date(2014, 10, 9, 0, 0, 0, 0)
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(200, 31)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 6
        Me.JS_Label4.Text = "Ngày nộp BH:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'txtMemo
        '
        Me.txtMemo.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtMemo.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemo.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMemo.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemo.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemo.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemo.Border.Class = "TextBoxBorder"
        Me.txtMemo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMemo.FocusHighlightEnabled = True
        Me.txtMemo.IsASCII = False
        Me.txtMemo.Location = New System.Drawing.Point(94, 76)
        Me.txtMemo.LockedEdit = True
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.PreventEnterBeep = True
        Me.txtMemo.Size = New System.Drawing.Size(449, 20)
        Me.txtMemo.TabIndex = 13
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(78, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 12
        Me.JS_Label2.Text = "Diễn giải:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(78, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Kỳ trích BH:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "2.Thanh Toán"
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
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Linen
        Me.dgvList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvList.AutoColumnsName = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvList.ControlAutoShow = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle6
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
        'lblMRowID
        '
        Me.lblMRowID.BackColor = System.Drawing.Color.Transparent
        Me.lblMRowID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMRowID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblMRowID.Name = "lblMRowID"
        Me.lblMRowID.Stretch = True
        Me.lblMRowID.Text = "ABC"
        '
        'HI_frmInsurancePayment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(942, 588)
        Me.Controls.Add(Me.SuperTabControl1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "HI_frmInsurancePayment"
        Me.Text = "Nộp tiền Bảo hiểm"
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.SuperTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl2.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.nudPaymentAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudBeginBalAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPayableAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRetainedAmt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents lblMRowID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents SuperTabControl2 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvDetail As Cyvotor.Libs.JS_GridX
    Friend WithEvents SuperTabItem3 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtMemo As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnEmp As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cldPaymentDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtPayer As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtPaymentID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnData As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents JS_Label9 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label8 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudPayableAmt As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudRetainedAmt As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudBeginBalAmt As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label10 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudPaymentAmt As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label6 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnCalc As Cyvotor.Libs.JS_Button
    Friend WithEvents JS_Button1 As Cyvotor.Libs.JS_Button
    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label11 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbBranchID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents cmbPaymentPeriodID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents cmbSalaryPeriodID As Cyvotor.Libs.JS_ComboEx
End Class
