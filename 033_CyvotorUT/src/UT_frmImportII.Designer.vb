<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UT_frmImportII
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UT_frmImportII))
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvDetail = New Cyvotor.Libs.JS_GridX()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvList = New Cyvotor.Libs.JS_Grid()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.txtProfileName = New Cyvotor.Libs.JS_TextBox()
        Me.cmbProfileID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label22 = New Cyvotor.Libs.JS_Label()
        Me.nudiData = New Cyvotor.Libs.JS_NumericUpDown()
        Me.txtiDataName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.cldDate2 = New Cyvotor.Libs.JS_Date()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.cldDate1 = New Cyvotor.Libs.JS_Date()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudiData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddEnable = True
        Me.JS_ActionBar1.AddImage = Global.Cyvotor.UT.My.Resources.Resources.Excel
        Me.JS_ActionBar1.AddText = "Excel"
        Me.JS_ActionBar1.AddVisible = True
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
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 69)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(952, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 2
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(3, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(952, 5)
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
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel1)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel2)
        Me.SuperTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControl1.Location = New System.Drawing.Point(3, 100)
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.ReorderTabsEnabled = True
        Me.SuperTabControl1.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl1.SelectedTabIndex = 1
        Me.SuperTabControl1.Size = New System.Drawing.Size(952, 419)
        Me.SuperTabControl1.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl1.TabIndex = 2
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2})
        Me.SuperTabControl1.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.SuperTabControl1.Text = "SuperTabControl1"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.dgvDetail)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(952, 419)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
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
        Me.dgvDetail.IsHideZero = True
        Me.dgvDetail.IsMenu = True
        Me.dgvDetail.IsSearchBarEnable = True
        Me.dgvDetail.IsShow = False
        Me.dgvDetail.IsUseAdvMenu = False
        Me.dgvDetail.IsUsedID = False
        Me.dgvDetail.IsUseSearchBar = True
        Me.dgvDetail.IsUseSummaryBar = True
        Me.dgvDetail.Location = New System.Drawing.Point(0, 0)
        Me.dgvDetail.LockedEdit = False
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.ShowRowNumber = True
        Me.dgvDetail.Size = New System.Drawing.Size(952, 419)
        Me.dgvDetail.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvDetail.SQLException = ""
        Me.dgvDetail.SQLNoRow = ""
        Me.dgvDetail.SQLOrder = ""
        Me.dgvDetail.SQLResult = ""
        Me.dgvDetail.SQLSelect = ""
        Me.dgvDetail.SQLWhere = ""
        Me.dgvDetail.TabIndex = 0
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "Mặt hàng"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.dgvList)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(952, 396)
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
        Me.dgvList.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvList.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvList.IsFindAuto = True
        Me.dgvList.IsHideZero = True
        Me.dgvList.IsMenu = True
        Me.dgvList.IsShow = False
        Me.dgvList.IsUsedID = False
        Me.dgvList.Location = New System.Drawing.Point(0, 0)
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.Size = New System.Drawing.Size(952, 396)
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvList.TabIndex = 0
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "Chứng từ"
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.txtProfileName)
        Me.JS_Panel1.Controls.Add(Me.cmbProfileID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label22)
        Me.JS_Panel1.Controls.Add(Me.nudiData)
        Me.JS_Panel1.Controls.Add(Me.txtiDataName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.cldDate2)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.cldDate1)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(3, 3)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(952, 61)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'txtProfileName
        '
        Me.txtProfileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProfileName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtProfileName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtProfileName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtProfileName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtProfileName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtProfileName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtProfileName.Border.Class = "TextBoxBorder"
        Me.txtProfileName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtProfileName.Enabled = False
        Me.txtProfileName.FocusHighlightEnabled = True
        Me.txtProfileName.IsASCII = False
        Me.txtProfileName.Location = New System.Drawing.Point(334, 31)
        Me.txtProfileName.LockedEdit = False
        Me.txtProfileName.Name = "txtProfileName"
        Me.txtProfileName.PreventEnterBeep = True
        Me.txtProfileName.Size = New System.Drawing.Size(170, 20)
        Me.txtProfileName.TabIndex = 9
        '
        'cmbProfileID
        '
        Me.cmbProfileID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbProfileID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbProfileID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbProfileID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbProfileID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbProfileID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbProfileID.Border.Class = "TextBoxBorder"
        Me.cmbProfileID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbProfileID.Cached = Nothing
        Me.cmbProfileID.CacheID = Nothing
        Me.cmbProfileID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbProfileID.ColumnHeadersVisible = True
        Me.cmbProfileID.ColumnShow = CType(2, Byte)
        Me.cmbProfileID.FillterVisible = False
        Me.cmbProfileID.FocusHighlightEnabled = True
        Me.cmbProfileID.iAllow = CType(0, Byte)
        Me.cmbProfileID.iOption = CType(0, Byte)
        Me.cmbProfileID.IsASCII = True
        Me.cmbProfileID.IsEmbed = False
        Me.cmbProfileID.IsUseSP = False
        Me.cmbProfileID.Location = New System.Drawing.Point(254, 31)
        Me.cmbProfileID.LockedEdit = False
        Me.cmbProfileID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbProfileID.Name = "cmbProfileID"
        Me.cmbProfileID.PreventEnterBeep = True
        Me.cmbProfileID.RowHeadersVisible = True
        Me.cmbProfileID.SelectedIndex = -1
        Me.cmbProfileID.SelectedValue = ""
        Me.cmbProfileID.Size = New System.Drawing.Size(78, 20)
        Me.cmbProfileID.SQLSearchID = Nothing
        Me.cmbProfileID.SQLTableName = ""
        Me.cmbProfileID.SQLValueMember = Nothing
        Me.cmbProfileID.TabIndex = 8
        '
        'JS_Label22
        '
        Me.JS_Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label22.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label22.ForeColor = System.Drawing.Color.White
        Me.JS_Label22.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label22.GradientRightToLeft = False
        Me.JS_Label22.Location = New System.Drawing.Point(165, 31)
        Me.JS_Label22.Name = "JS_Label22"
        Me.JS_Label22.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label22.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label22.TabIndex = 7
        Me.JS_Label22.Text = "Mã cấu hình:"
        Me.JS_Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label22.UseGradient = False
        '
        'nudiData
        '
        Me.nudiData.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiData.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiData.FocusColor = System.Drawing.Color.Yellow
        Me.nudiData.Location = New System.Drawing.Point(254, 9)
        Me.nudiData.LockedEdit = False
        Me.nudiData.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudiData.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiData.Name = "nudiData"
        Me.nudiData.Size = New System.Drawing.Size(78, 20)
        Me.nudiData.TabIndex = 5
        Me.nudiData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiData.ThousandsSeparator = True
        '
        'txtiDataName
        '
        Me.txtiDataName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtiDataName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiDataName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtiDataName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiDataName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiDataName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiDataName.Border.Class = "TextBoxBorder"
        Me.txtiDataName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtiDataName.Enabled = False
        Me.txtiDataName.FocusHighlightEnabled = True
        Me.txtiDataName.IsASCII = False
        Me.txtiDataName.Location = New System.Drawing.Point(334, 9)
        Me.txtiDataName.LockedEdit = False
        Me.txtiDataName.Name = "txtiDataName"
        Me.txtiDataName.PreventEnterBeep = True
        Me.txtiDataName.Size = New System.Drawing.Size(170, 20)
        Me.txtiDataName.TabIndex = 6
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(165, 9)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 4
        Me.JS_Label7.Text = "Lớp dữ liệu:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'cldDate2
        '
        '
        '
        '
        Me.cldDate2.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate2.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDate2.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate2.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate2.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate2.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDate2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldDate2.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldDate2.FocusHighlightEnabled = True
        Me.cldDate2.Format = "dd/MM/yyyy"
        Me.cldDate2.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldDate2.Location = New System.Drawing.Point(75, 31)
        Me.cldDate2.LockedEdit = False
        Me.cldDate2.Mask = "00/00/0000"
        Me.cldDate2.Name = "cldDate2"
        Me.cldDate2.Size = New System.Drawing.Size(80, 20)
        Me.cldDate2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cldDate2.TabIndex = 3
        Me.cldDate2.Text = "19122014"
        Me.cldDate2.Value = New Date(2014, 12, 19, 0, 0, 0, 0)
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(13, 31)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(60, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 2
        Me.JS_Label2.Text = "Đến ngày: "
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'cldDate1
        '
        '
        '
        '
        Me.cldDate1.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate1.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDate1.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate1.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate1.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate1.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDate1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldDate1.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldDate1.FocusHighlightEnabled = True
        Me.cldDate1.Format = "dd/MM/yyyy"
        Me.cldDate1.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldDate1.Location = New System.Drawing.Point(75, 9)
        Me.cldDate1.LockedEdit = False
        Me.cldDate1.Mask = "00/00/0000"
        Me.cldDate1.Name = "cldDate1"
        Me.cldDate1.Size = New System.Drawing.Size(80, 20)
        Me.cldDate1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cldDate1.TabIndex = 1
        Me.cldDate1.Text = "19122014"
        Me.cldDate1.Value = New Date(2014, 12, 19, 0, 0, 0, 0)
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(13, 9)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(60, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Từ ngày: "
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(3, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(952, 5)
        Me.Label2.TabIndex = 3
        '
        'UT_frmImportII
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(958, 522)
        Me.Controls.Add(Me.SuperTabControl1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_Panel1)
        Me.KeyPreview = True
        Me.Name = "UT_frmImportII"
        Me.Text = "Nhập khẩu Phiếu nhập kho"
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.nudiData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SuperTabControl1 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvDetail As Cyvotor.Libs.JS_GridX
    Friend WithEvents SuperTabItem2 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvList As Cyvotor.Libs.JS_Grid
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cldDate2 As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldDate1 As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudiData As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents txtiDataName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtProfileName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbProfileID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label22 As Cyvotor.Libs.JS_Label
End Class
