<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HI_frmInsuranceAdj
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HI_frmInsuranceAdj))
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.SuperTabControl2 = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvDetail = New Cyvotor.Libs.JS_GridX
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem
        Me.btnEmp = New DevComponents.DotNetBar.ButtonItem
        Me.Label2 = New System.Windows.Forms.Label
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.nudMaxSalaryJL = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label12 = New Cyvotor.Libs.JS_Label
        Me.nudMaxSalaryHI = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx
        Me.cmbPeriodID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label
        Me.chkIsSystem = New Cyvotor.Libs.JS_CheckBox
        Me.nudUFSalaryMax = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label
        Me.nudUFRatioCom = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudUFRatioEmp = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label
        Me.nudJLRatioCom = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudJLRatioEmp = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label
        Me.nudHIRatioCom = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudHIRatioEmp = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label
        Me.nudSIRatioCom = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudSIRatioEmp = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label
        Me.nudMaxSalarySI = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label
        Me.nudDayInsurMin = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label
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
        CType(Me.nudMaxSalaryJL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMaxSalaryHI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUFSalaryMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUFRatioCom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudUFRatioEmp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudJLRatioCom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudJLRatioEmp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudHIRatioCom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudHIRatioEmp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSIRatioCom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSIRatioEmp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMaxSalarySI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDayInsurMin, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Left
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Right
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
        '
        '
        '
        '
        '
        '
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
        '
        '
        '
        '
        '
        '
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
        Me.SuperTabControl2.Location = New System.Drawing.Point(0, 165)
        Me.SuperTabControl2.Name = "SuperTabControl2"
        Me.SuperTabControl2.ReorderTabsEnabled = True
        Me.SuperTabControl2.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl2.SelectedTabIndex = 0
        Me.SuperTabControl2.Size = New System.Drawing.Size(936, 363)
        Me.SuperTabControl2.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl2.TabIndex = 2
        Me.SuperTabControl2.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem3, Me.btnEmp})
        Me.SuperTabControl2.TabStyle = CType(1, DevComponents.DotNetBar.eSuperTabStyle)
        Me.SuperTabControl2.Text = "SuperTabControl2"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.dgvDetail)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(936, 340)
        Me.SuperTabControlPanel3.TabIndex = 1
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem3
        '
        'dgvDetail
        '
        Me.dgvDetail.AllowUserToAddRows = False
        Me.dgvDetail.AllowUserToDeleteRows = False
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.Linen
        Me.dgvDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle22
        Me.dgvDetail.AutoColumnsName = True
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.dgvDetail.ControlAutoShow = True
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDetail.DefaultCellStyle = DataGridViewCellStyle24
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
        Me.dgvDetail.Size = New System.Drawing.Size(936, 340)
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
        Me.btnEmp.Name = "btnEmp"
        Me.btnEmp.Symbol = ChrW(&HF019)
        Me.btnEmp.SymbolSize = 12.0!
        Me.btnEmp.Text = "3.Chọn Nhân viên"
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(0, 160)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(936, 5)
        Me.Label2.TabIndex = 1
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.nudMaxSalaryJL)
        Me.JS_Panel1.Controls.Add(Me.JS_Label12)
        Me.JS_Panel1.Controls.Add(Me.nudMaxSalaryHI)
        Me.JS_Panel1.Controls.Add(Me.JS_Label11)
        Me.JS_Panel1.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel1.Controls.Add(Me.cmbPeriodID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label10)
        Me.JS_Panel1.Controls.Add(Me.chkIsSystem)
        Me.JS_Panel1.Controls.Add(Me.nudUFSalaryMax)
        Me.JS_Panel1.Controls.Add(Me.JS_Label9)
        Me.JS_Panel1.Controls.Add(Me.nudUFRatioCom)
        Me.JS_Panel1.Controls.Add(Me.nudUFRatioEmp)
        Me.JS_Panel1.Controls.Add(Me.JS_Label8)
        Me.JS_Panel1.Controls.Add(Me.nudJLRatioCom)
        Me.JS_Panel1.Controls.Add(Me.nudJLRatioEmp)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.nudHIRatioCom)
        Me.JS_Panel1.Controls.Add(Me.nudHIRatioEmp)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.nudSIRatioCom)
        Me.JS_Panel1.Controls.Add(Me.nudSIRatioEmp)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.nudMaxSalarySI)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.nudDayInsurMin)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.txtMemo)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(936, 160)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'nudMaxSalaryJL
        '
        Me.nudMaxSalaryJL.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudMaxSalaryJL.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudMaxSalaryJL.FocusColor = System.Drawing.Color.Yellow
        Me.nudMaxSalaryJL.Location = New System.Drawing.Point(246, 103)
        Me.nudMaxSalaryJL.LockedEdit = True
        Me.nudMaxSalaryJL.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudMaxSalaryJL.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudMaxSalaryJL.Name = "nudMaxSalaryJL"
        Me.nudMaxSalaryJL.Size = New System.Drawing.Size(126, 20)
        Me.nudMaxSalaryJL.TabIndex = 12
        Me.nudMaxSalaryJL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMaxSalaryJL.ThousandsSeparator = True
        '
        'JS_Label12
        '
        Me.JS_Label12.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.ForeColor = System.Drawing.Color.White
        Me.JS_Label12.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label12.GradientRightToLeft = False
        Me.JS_Label12.Location = New System.Drawing.Point(12, 103)
        Me.JS_Label12.Name = "JS_Label12"
        Me.JS_Label12.Size = New System.Drawing.Size(231, 20)
        Me.JS_Label12.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.TabIndex = 11
        Me.JS_Label12.Text = "Mức lương tính BHTN cao nhất:"
        Me.JS_Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label12.UseGradient = False
        '
        'nudMaxSalaryHI
        '
        Me.nudMaxSalaryHI.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudMaxSalaryHI.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudMaxSalaryHI.FocusColor = System.Drawing.Color.Yellow
        Me.nudMaxSalaryHI.Location = New System.Drawing.Point(246, 81)
        Me.nudMaxSalaryHI.LockedEdit = True
        Me.nudMaxSalaryHI.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudMaxSalaryHI.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudMaxSalaryHI.Name = "nudMaxSalaryHI"
        Me.nudMaxSalaryHI.Size = New System.Drawing.Size(126, 20)
        Me.nudMaxSalaryHI.TabIndex = 10
        Me.nudMaxSalaryHI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMaxSalaryHI.ThousandsSeparator = True
        '
        'JS_Label11
        '
        Me.JS_Label11.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label11.GradientRightToLeft = False
        Me.JS_Label11.Location = New System.Drawing.Point(12, 81)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(231, 20)
        Me.JS_Label11.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.TabIndex = 9
        Me.JS_Label11.Text = "Mức lương tính BHYT cao nhất:"
        Me.JS_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label11.UseGradient = False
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
        Me.cmbBranchID.Location = New System.Drawing.Point(246, 10)
        Me.cmbBranchID.LockedEdit = True
        Me.cmbBranchID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbBranchID.Name = "cmbBranchID"
        Me.cmbBranchID.PreventEnterBeep = True
        Me.cmbBranchID.RowHeadersVisible = True
        Me.cmbBranchID.SelectedIndex = -1
        Me.cmbBranchID.SelectedValue = ""
        Me.cmbBranchID.Size = New System.Drawing.Size(72, 20)
        Me.cmbBranchID.SQLSearchID = Nothing
        Me.cmbBranchID.SQLTableName = Nothing
        Me.cmbBranchID.SQLValueMember = Nothing
        Me.cmbBranchID.TabIndex = 3
        '
        'cmbPeriodID
        '
        Me.cmbPeriodID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbPeriodID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbPeriodID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID.Border.Class = "TextBoxBorder"
        Me.cmbPeriodID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbPeriodID.Cached = Nothing
        Me.cmbPeriodID.CacheID = Nothing
        Me.cmbPeriodID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbPeriodID.ColumnHeadersVisible = True
        Me.cmbPeriodID.ColumnShow = CType(2, Byte)
        Me.cmbPeriodID.FillterVisible = False
        Me.cmbPeriodID.FocusHighlightEnabled = True
        Me.cmbPeriodID.iAllow = CType(0, Byte)
        Me.cmbPeriodID.iOption = CType(0, Byte)
        Me.cmbPeriodID.IsASCII = True
        Me.cmbPeriodID.IsEmbed = False
        Me.cmbPeriodID.IsUseSP = False
        Me.cmbPeriodID.Location = New System.Drawing.Point(94, 10)
        Me.cmbPeriodID.LockedEdit = True
        Me.cmbPeriodID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPeriodID.Name = "cmbPeriodID"
        Me.cmbPeriodID.PreventEnterBeep = True
        Me.cmbPeriodID.RowHeadersVisible = True
        Me.cmbPeriodID.SelectedIndex = -1
        Me.cmbPeriodID.SelectedValue = ""
        Me.cmbPeriodID.Size = New System.Drawing.Size(83, 20)
        Me.cmbPeriodID.SQLSearchID = Nothing
        Me.cmbPeriodID.SQLTableName = Nothing
        Me.cmbPeriodID.SQLValueMember = Nothing
        Me.cmbPeriodID.TabIndex = 1
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label10.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label10.GradientRightToLeft = False
        Me.JS_Label10.Location = New System.Drawing.Point(180, 10)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(63, 20)
        Me.JS_Label10.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.TabIndex = 2
        Me.JS_Label10.Text = "Chi nhánh:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
        '
        'chkIsSystem
        '
        Me.chkIsSystem.AutoSize = True
        Me.chkIsSystem.Enabled = False
        Me.chkIsSystem.Location = New System.Drawing.Point(321, 11)
        Me.chkIsSystem.LockedEdit = False
        Me.chkIsSystem.Name = "chkIsSystem"
        Me.chkIsSystem.Size = New System.Drawing.Size(51, 18)
        Me.chkIsSystem.TabIndex = 4
        Me.chkIsSystem.TabStop = False
        Me.chkIsSystem.Text = "Khóa"
        Me.chkIsSystem.UseVisualStyleBackColor = True
        '
        'nudUFSalaryMax
        '
        Me.nudUFSalaryMax.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudUFSalaryMax.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudUFSalaryMax.FocusColor = System.Drawing.Color.Yellow
        Me.nudUFSalaryMax.Location = New System.Drawing.Point(246, 125)
        Me.nudUFSalaryMax.LockedEdit = True
        Me.nudUFSalaryMax.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudUFSalaryMax.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudUFSalaryMax.Name = "nudUFSalaryMax"
        Me.nudUFSalaryMax.Size = New System.Drawing.Size(126, 20)
        Me.nudUFSalaryMax.TabIndex = 14
        Me.nudUFSalaryMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudUFSalaryMax.ThousandsSeparator = True
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label9.GradientRightToLeft = False
        Me.JS_Label9.Location = New System.Drawing.Point(12, 125)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(231, 20)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 13
        Me.JS_Label9.Text = "Mức lương tính KPCĐ cao nhất:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label9.UseGradient = False
        '
        'nudUFRatioCom
        '
        Me.nudUFRatioCom.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudUFRatioCom.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudUFRatioCom.DecimalPlaces = 2
        Me.nudUFRatioCom.FocusColor = System.Drawing.Color.Yellow
        Me.nudUFRatioCom.Location = New System.Drawing.Point(722, 103)
        Me.nudUFRatioCom.LockedEdit = True
        Me.nudUFRatioCom.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudUFRatioCom.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudUFRatioCom.Name = "nudUFRatioCom"
        Me.nudUFRatioCom.Size = New System.Drawing.Size(72, 20)
        Me.nudUFRatioCom.TabIndex = 26
        Me.nudUFRatioCom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudUFRatioCom.ThousandsSeparator = True
        '
        'nudUFRatioEmp
        '
        Me.nudUFRatioEmp.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudUFRatioEmp.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudUFRatioEmp.DecimalPlaces = 2
        Me.nudUFRatioEmp.FocusColor = System.Drawing.Color.Yellow
        Me.nudUFRatioEmp.Location = New System.Drawing.Point(648, 103)
        Me.nudUFRatioEmp.LockedEdit = True
        Me.nudUFRatioEmp.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudUFRatioEmp.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudUFRatioEmp.Name = "nudUFRatioEmp"
        Me.nudUFRatioEmp.Size = New System.Drawing.Size(72, 20)
        Me.nudUFRatioEmp.TabIndex = 25
        Me.nudUFRatioEmp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudUFRatioEmp.ThousandsSeparator = True
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(387, 103)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(258, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 24
        Me.JS_Label8.Text = "Tỉ lệ trích Kinh phí công đoàn (NV-Công ty)"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        '
        'nudJLRatioCom
        '
        Me.nudJLRatioCom.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudJLRatioCom.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudJLRatioCom.DecimalPlaces = 2
        Me.nudJLRatioCom.FocusColor = System.Drawing.Color.Yellow
        Me.nudJLRatioCom.Location = New System.Drawing.Point(722, 81)
        Me.nudJLRatioCom.LockedEdit = True
        Me.nudJLRatioCom.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudJLRatioCom.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudJLRatioCom.Name = "nudJLRatioCom"
        Me.nudJLRatioCom.Size = New System.Drawing.Size(72, 20)
        Me.nudJLRatioCom.TabIndex = 23
        Me.nudJLRatioCom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudJLRatioCom.ThousandsSeparator = True
        '
        'nudJLRatioEmp
        '
        Me.nudJLRatioEmp.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudJLRatioEmp.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudJLRatioEmp.DecimalPlaces = 2
        Me.nudJLRatioEmp.FocusColor = System.Drawing.Color.Yellow
        Me.nudJLRatioEmp.Location = New System.Drawing.Point(648, 81)
        Me.nudJLRatioEmp.LockedEdit = True
        Me.nudJLRatioEmp.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudJLRatioEmp.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudJLRatioEmp.Name = "nudJLRatioEmp"
        Me.nudJLRatioEmp.Size = New System.Drawing.Size(72, 20)
        Me.nudJLRatioEmp.TabIndex = 22
        Me.nudJLRatioEmp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudJLRatioEmp.ThousandsSeparator = True
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(387, 81)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(258, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 21
        Me.JS_Label7.Text = "Tỉ lệ trích Bảo hiểm thất nghiệp (NV-Công ty)"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'nudHIRatioCom
        '
        Me.nudHIRatioCom.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudHIRatioCom.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudHIRatioCom.DecimalPlaces = 2
        Me.nudHIRatioCom.FocusColor = System.Drawing.Color.Yellow
        Me.nudHIRatioCom.Location = New System.Drawing.Point(722, 59)
        Me.nudHIRatioCom.LockedEdit = True
        Me.nudHIRatioCom.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudHIRatioCom.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudHIRatioCom.Name = "nudHIRatioCom"
        Me.nudHIRatioCom.Size = New System.Drawing.Size(72, 20)
        Me.nudHIRatioCom.TabIndex = 20
        Me.nudHIRatioCom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudHIRatioCom.ThousandsSeparator = True
        '
        'nudHIRatioEmp
        '
        Me.nudHIRatioEmp.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudHIRatioEmp.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudHIRatioEmp.DecimalPlaces = 2
        Me.nudHIRatioEmp.FocusColor = System.Drawing.Color.Yellow
        Me.nudHIRatioEmp.Location = New System.Drawing.Point(648, 59)
        Me.nudHIRatioEmp.LockedEdit = True
        Me.nudHIRatioEmp.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudHIRatioEmp.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudHIRatioEmp.Name = "nudHIRatioEmp"
        Me.nudHIRatioEmp.Size = New System.Drawing.Size(72, 20)
        Me.nudHIRatioEmp.TabIndex = 19
        Me.nudHIRatioEmp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudHIRatioEmp.ThousandsSeparator = True
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(387, 59)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(258, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 18
        Me.JS_Label6.Text = "Tỉ lệ trích Bảo hiểm y tế (NV-Công ty)"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'nudSIRatioCom
        '
        Me.nudSIRatioCom.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudSIRatioCom.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudSIRatioCom.DecimalPlaces = 2
        Me.nudSIRatioCom.FocusColor = System.Drawing.Color.Yellow
        Me.nudSIRatioCom.Location = New System.Drawing.Point(722, 37)
        Me.nudSIRatioCom.LockedEdit = True
        Me.nudSIRatioCom.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudSIRatioCom.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudSIRatioCom.Name = "nudSIRatioCom"
        Me.nudSIRatioCom.Size = New System.Drawing.Size(72, 20)
        Me.nudSIRatioCom.TabIndex = 17
        Me.nudSIRatioCom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudSIRatioCom.ThousandsSeparator = True
        '
        'nudSIRatioEmp
        '
        Me.nudSIRatioEmp.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudSIRatioEmp.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudSIRatioEmp.DecimalPlaces = 2
        Me.nudSIRatioEmp.FocusColor = System.Drawing.Color.Yellow
        Me.nudSIRatioEmp.Location = New System.Drawing.Point(648, 37)
        Me.nudSIRatioEmp.LockedEdit = True
        Me.nudSIRatioEmp.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudSIRatioEmp.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudSIRatioEmp.Name = "nudSIRatioEmp"
        Me.nudSIRatioEmp.Size = New System.Drawing.Size(72, 20)
        Me.nudSIRatioEmp.TabIndex = 16
        Me.nudSIRatioEmp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudSIRatioEmp.ThousandsSeparator = True
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(387, 37)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(258, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 15
        Me.JS_Label5.Text = "Tỉ lệ trích Bảo hiểm xã hội (NV-Công ty)"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'nudMaxSalarySI
        '
        Me.nudMaxSalarySI.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudMaxSalarySI.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudMaxSalarySI.FocusColor = System.Drawing.Color.Yellow
        Me.nudMaxSalarySI.Location = New System.Drawing.Point(246, 59)
        Me.nudMaxSalarySI.LockedEdit = True
        Me.nudMaxSalarySI.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudMaxSalarySI.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudMaxSalarySI.Name = "nudMaxSalarySI"
        Me.nudMaxSalarySI.Size = New System.Drawing.Size(126, 20)
        Me.nudMaxSalarySI.TabIndex = 8
        Me.nudMaxSalarySI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMaxSalarySI.ThousandsSeparator = True
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(12, 59)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(231, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 7
        Me.JS_Label4.Text = "Mức lương tính BHXH cao nhất:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'nudDayInsurMin
        '
        Me.nudDayInsurMin.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudDayInsurMin.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudDayInsurMin.DecimalPlaces = 2
        Me.nudDayInsurMin.FocusColor = System.Drawing.Color.Yellow
        Me.nudDayInsurMin.Location = New System.Drawing.Point(246, 37)
        Me.nudDayInsurMin.LockedEdit = True
        Me.nudDayInsurMin.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudDayInsurMin.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudDayInsurMin.Name = "nudDayInsurMin"
        Me.nudDayInsurMin.Size = New System.Drawing.Size(126, 20)
        Me.nudDayInsurMin.TabIndex = 6
        Me.nudDayInsurMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDayInsurMin.ThousandsSeparator = True
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 37)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(231, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 5
        Me.JS_Label3.Text = "Ngày công nhỏ nhất được tính Bảo hiểm:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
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
        Me.txtMemo.Location = New System.Drawing.Point(443, 125)
        Me.txtMemo.LockedEdit = True
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.PreventEnterBeep = True
        Me.txtMemo.Size = New System.Drawing.Size(351, 20)
        Me.txtMemo.TabIndex = 28
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(387, 125)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(54, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 27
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
        Me.JS_Label1.Text = "Ký tính lương:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "2.Bảo Hiểm"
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
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.Linen
        Me.dgvList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle19
        Me.dgvList.AutoColumnsName = True
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.dgvList.ControlAutoShow = True
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle21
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
        'HI_frmInsuranceAdj
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(942, 588)
        Me.Controls.Add(Me.SuperTabControl1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "HI_frmInsuranceAdj"
        Me.Text = "Điều chỉnh Bảo hiểm"
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.SuperTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl2.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        CType(Me.nudMaxSalaryJL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMaxSalaryHI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUFSalaryMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUFRatioCom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudUFRatioEmp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudJLRatioCom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudJLRatioEmp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudHIRatioCom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudHIRatioEmp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSIRatioCom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSIRatioEmp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMaxSalarySI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDayInsurMin, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents nudMaxSalarySI As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudDayInsurMin As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudUFSalaryMax As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label9 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudUFRatioCom As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudUFRatioEmp As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label8 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudJLRatioCom As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudJLRatioEmp As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudHIRatioCom As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudHIRatioEmp As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label6 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudSIRatioCom As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudSIRatioEmp As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsSystem As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents JS_Label10 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbBranchID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents cmbPeriodID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents nudMaxSalaryJL As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label12 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudMaxSalaryHI As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label11 As Cyvotor.Libs.JS_Label
End Class
