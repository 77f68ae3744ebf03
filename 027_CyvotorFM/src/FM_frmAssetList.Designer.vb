Partial Class FM_frmAssetList
    Inherits Cyvotor.Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FM_frmAssetList))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.btnID = New Cyvotor.Libs.JS_Button()
        Me.txtRemarks = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label()
        Me.nudFMLife = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label()
        Me.nudModelYear = New Cyvotor.Libs.JS_NumericUpDown()
        Me.cldBuyDate = New Cyvotor.Libs.JS_Date()
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label()
        Me.cmbMadeInID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.cmbObjectID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.txtModelName = New Cyvotor.Libs.JS_TextBox()
        Me.cmbModelID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.cmbUMID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.txtBarcode = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.chkIsLocked = New Cyvotor.Libs.JS_CheckBox()
        Me.txtAssetName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.txtAssetID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.dgvList = New Cyvotor.Libs.JS_GridX()
        Me.sptList = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.sptDetail = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.dgvPlan = New Cyvotor.Libs.JS_Grid()
        Me.tabPlan = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel6 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.dgvCfg = New Cyvotor.Libs.JS_Grid()
        Me.Bar3 = New DevComponents.DotNetBar.Bar()
        Me.btnCfgEdit = New DevComponents.DotNetBar.ButtonItem()
        Me.btnCfgCopy = New DevComponents.DotNetBar.ButtonItem()
        Me.btnCfgExcel = New DevComponents.DotNetBar.ButtonItem()
        Me.btnCfgSave = New DevComponents.DotNetBar.ButtonItem()
        Me.btnCfgUndo = New DevComponents.DotNetBar.ButtonItem()
        Me.btnCfgDel = New DevComponents.DotNetBar.ButtonItem()
        Me.tabCfg = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dgvPart = New Cyvotor.Libs.JS_Grid()
        Me.tabPart = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.dgvTranfer = New Cyvotor.Libs.JS_Grid()
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.btnTranferAdd = New DevComponents.DotNetBar.ButtonItem()
        Me.btnTranferEdit = New DevComponents.DotNetBar.ButtonItem()
        Me.btnTranferDel = New DevComponents.DotNetBar.ButtonItem()
        Me.tabTranfer = New DevComponents.DotNetBar.SuperTabItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tabAsset = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.tabList = New DevComponents.DotNetBar.SuperTabItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.JS_ActionBarList = New Cyvotor.Libs.JS_ActionBar()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudFMLife, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudModelYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sptList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptList.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.sptDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptDetail.SuspendLayout()
        Me.SuperTabControlPanel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.dgvPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel6.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.dgvCfg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bar3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvPart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgvTranfer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.btnID)
        Me.JS_Panel1.Controls.Add(Me.txtRemarks)
        Me.JS_Panel1.Controls.Add(Me.JS_Label11)
        Me.JS_Panel1.Controls.Add(Me.nudFMLife)
        Me.JS_Panel1.Controls.Add(Me.JS_Label10)
        Me.JS_Panel1.Controls.Add(Me.nudModelYear)
        Me.JS_Panel1.Controls.Add(Me.cldBuyDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label9)
        Me.JS_Panel1.Controls.Add(Me.JS_Label8)
        Me.JS_Panel1.Controls.Add(Me.cmbMadeInID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.cmbObjectID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.txtModelName)
        Me.JS_Panel1.Controls.Add(Me.cmbModelID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.cmbUMID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.txtBarcode)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.chkIsLocked)
        Me.JS_Panel1.Controls.Add(Me.txtAssetName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtAssetID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(1021, 129)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'btnID
        '
        Me.btnID.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnID.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btnID.Location = New System.Drawing.Point(201, 14)
        Me.btnID.LockedEdit = False
        Me.btnID.Name = "btnID"
        Me.btnID.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F2)
        Me.btnID.Size = New System.Drawing.Size(12, 12)
        Me.btnID.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnID.Symbol = ChrW(&HF0E7)
        Me.btnID.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnID.SymbolSize = 8.0!
        Me.btnID.TabIndex = 24
        Me.btnID.TabStop = False
        Me.btnID.Tag2 = Nothing
        '
        'txtRemarks
        '
        Me.txtRemarks.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtRemarks.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRemarks.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtRemarks.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRemarks.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRemarks.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRemarks.Border.Class = "TextBoxBorder"
        Me.txtRemarks.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRemarks.FocusHighlightEnabled = True
        Me.txtRemarks.IsASCII = False
        Me.txtRemarks.Location = New System.Drawing.Point(96, 76)
        Me.txtRemarks.LockedEdit = True
        Me.txtRemarks.MaxLength = 250
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.PreventEnterBeep = True
        Me.txtRemarks.Size = New System.Drawing.Size(478, 20)
        Me.txtRemarks.TabIndex = 12
        '
        'JS_Label11
        '
        Me.JS_Label11.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label11.GradientRightToLeft = False
        Me.JS_Label11.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label11.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.TabIndex = 11
        Me.JS_Label11.Text = "Mô tả/ghi chú:"
        Me.JS_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label11.UseGradient = False
        '
        'nudFMLife
        '
        Me.nudFMLife.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudFMLife.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudFMLife.FocusColor = System.Drawing.Color.Yellow
        Me.nudFMLife.Location = New System.Drawing.Point(666, 98)
        Me.nudFMLife.LockedEdit = True
        Me.nudFMLife.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudFMLife.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudFMLife.Name = "nudFMLife"
        Me.nudFMLife.Size = New System.Drawing.Size(120, 20)
        Me.nudFMLife.TabIndex = 22
        Me.nudFMLife.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudFMLife.ThousandsSeparator = True
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label10.GradientRightToLeft = False
        Me.JS_Label10.Location = New System.Drawing.Point(582, 98)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label10.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.TabIndex = 21
        Me.JS_Label10.Text = "Thời gian SD:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
        '
        'nudModelYear
        '
        Me.nudModelYear.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudModelYear.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudModelYear.FocusColor = System.Drawing.Color.Yellow
        Me.nudModelYear.Location = New System.Drawing.Point(666, 76)
        Me.nudModelYear.LockedEdit = True
        Me.nudModelYear.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudModelYear.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudModelYear.Name = "nudModelYear"
        Me.nudModelYear.Size = New System.Drawing.Size(120, 20)
        Me.nudModelYear.TabIndex = 20
        Me.nudModelYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudModelYear.ThousandsSeparator = True
        '
        'cldBuyDate
        '
        '
        '
        '
        Me.cldBuyDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldBuyDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldBuyDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldBuyDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldBuyDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldBuyDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldBuyDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldBuyDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldBuyDate.FocusHighlightEnabled = True
        Me.cldBuyDate.Format = "dd/MM/yyyy"
        Me.cldBuyDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldBuyDate.Location = New System.Drawing.Point(666, 54)
        Me.cldBuyDate.LockedEdit = True
        Me.cldBuyDate.Mask = "00/00/0000"
        Me.cldBuyDate.Name = "cldBuyDate"
        Me.cldBuyDate.Size = New System.Drawing.Size(120, 20)
        Me.cldBuyDate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cldBuyDate.TabIndex = 18
        Me.cldBuyDate.Text = "10102014"
        Me.cldBuyDate.Value = New Date(2014, 10, 10, 0, 0, 0, 0)
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label9.GradientRightToLeft = False
        Me.JS_Label9.Location = New System.Drawing.Point(582, 76)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 19
        Me.JS_Label9.Text = "Đời máy (năm):"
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
        Me.JS_Label8.Location = New System.Drawing.Point(582, 54)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 17
        Me.JS_Label8.Text = "Ngày mua:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        '
        'cmbMadeInID
        '
        Me.cmbMadeInID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbMadeInID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbMadeInID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbMadeInID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbMadeInID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbMadeInID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbMadeInID.Border.Class = "TextBoxBorder"
        Me.cmbMadeInID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbMadeInID.Cached = Nothing
        Me.cmbMadeInID.CacheID = Nothing
        Me.cmbMadeInID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbMadeInID.ColumnHeadersVisible = True
        Me.cmbMadeInID.ColumnShow = CType(2, Byte)
        Me.cmbMadeInID.FillterVisible = False
        Me.cmbMadeInID.FocusHighlightEnabled = True
        Me.cmbMadeInID.iAllow = CType(0, Byte)
        Me.cmbMadeInID.iOption = CType(0, Byte)
        Me.cmbMadeInID.IsASCII = True
        Me.cmbMadeInID.IsEmbed = False
        Me.cmbMadeInID.IsUseSP = False
        Me.cmbMadeInID.Location = New System.Drawing.Point(666, 32)
        Me.cmbMadeInID.LockedEdit = True
        Me.cmbMadeInID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbMadeInID.Name = "cmbMadeInID"
        Me.cmbMadeInID.PreventEnterBeep = True
        Me.cmbMadeInID.RowHeadersVisible = True
        Me.cmbMadeInID.SelectedIndex = -1
        Me.cmbMadeInID.SelectedValue = ""
        Me.cmbMadeInID.Size = New System.Drawing.Size(120, 20)
        Me.cmbMadeInID.SQLSearchID = Nothing
        Me.cmbMadeInID.SQLTableName = Nothing
        Me.cmbMadeInID.SQLValueMember = Nothing
        Me.cmbMadeInID.TabIndex = 16
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(582, 32)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 15
        Me.JS_Label7.Text = "Xuất xứ:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'cmbObjectID
        '
        Me.cmbObjectID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbObjectID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbObjectID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbObjectID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbObjectID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbObjectID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbObjectID.Border.Class = "TextBoxBorder"
        Me.cmbObjectID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbObjectID.Cached = Nothing
        Me.cmbObjectID.CacheID = Nothing
        Me.cmbObjectID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbObjectID.ColumnHeadersVisible = True
        Me.cmbObjectID.ColumnShow = CType(2, Byte)
        Me.cmbObjectID.FillterVisible = False
        Me.cmbObjectID.FocusHighlightEnabled = True
        Me.cmbObjectID.iAllow = CType(0, Byte)
        Me.cmbObjectID.iOption = CType(0, Byte)
        Me.cmbObjectID.IsASCII = True
        Me.cmbObjectID.IsEmbed = False
        Me.cmbObjectID.IsUseSP = False
        Me.cmbObjectID.Location = New System.Drawing.Point(666, 10)
        Me.cmbObjectID.LockedEdit = True
        Me.cmbObjectID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbObjectID.Name = "cmbObjectID"
        Me.cmbObjectID.PreventEnterBeep = True
        Me.cmbObjectID.RowHeadersVisible = True
        Me.cmbObjectID.SelectedIndex = -1
        Me.cmbObjectID.SelectedValue = ""
        Me.cmbObjectID.Size = New System.Drawing.Size(120, 20)
        Me.cmbObjectID.SQLSearchID = Nothing
        Me.cmbObjectID.SQLTableName = Nothing
        Me.cmbObjectID.SQLValueMember = Nothing
        Me.cmbObjectID.TabIndex = 14
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(582, 10)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 13
        Me.JS_Label6.Text = "Nhà cung cấp:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'txtModelName
        '
        Me.txtModelName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtModelName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtModelName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtModelName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtModelName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtModelName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtModelName.Border.Class = "TextBoxBorder"
        Me.txtModelName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtModelName.Enabled = False
        Me.txtModelName.FocusHighlightEnabled = True
        Me.txtModelName.IsASCII = False
        Me.txtModelName.Location = New System.Drawing.Point(222, 32)
        Me.txtModelName.LockedEdit = False
        Me.txtModelName.MaxLength = 10
        Me.txtModelName.Name = "txtModelName"
        Me.txtModelName.PreventEnterBeep = True
        Me.txtModelName.Size = New System.Drawing.Size(352, 20)
        Me.txtModelName.TabIndex = 8
        '
        'cmbModelID
        '
        Me.cmbModelID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbModelID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbModelID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbModelID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbModelID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbModelID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbModelID.Border.Class = "TextBoxBorder"
        Me.cmbModelID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbModelID.Cached = Nothing
        Me.cmbModelID.CacheID = Nothing
        Me.cmbModelID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbModelID.ColumnHeadersVisible = True
        Me.cmbModelID.ColumnShow = CType(2, Byte)
        Me.cmbModelID.FillterVisible = False
        Me.cmbModelID.FocusHighlightEnabled = True
        Me.cmbModelID.iAllow = CType(0, Byte)
        Me.cmbModelID.iOption = CType(0, Byte)
        Me.cmbModelID.IsASCII = True
        Me.cmbModelID.IsEmbed = False
        Me.cmbModelID.IsUseSP = False
        Me.cmbModelID.Location = New System.Drawing.Point(96, 32)
        Me.cmbModelID.LockedEdit = True
        Me.cmbModelID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbModelID.Name = "cmbModelID"
        Me.cmbModelID.PreventEnterBeep = True
        Me.cmbModelID.RowHeadersVisible = True
        Me.cmbModelID.SelectedIndex = -1
        Me.cmbModelID.SelectedValue = ""
        Me.cmbModelID.Size = New System.Drawing.Size(120, 20)
        Me.cmbModelID.SQLSearchID = Nothing
        Me.cmbModelID.SQLTableName = Nothing
        Me.cmbModelID.SQLValueMember = Nothing
        Me.cmbModelID.TabIndex = 7
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 6
        Me.JS_Label5.Text = "Model tài sản:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'cmbUMID
        '
        Me.cmbUMID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbUMID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbUMID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbUMID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbUMID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbUMID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbUMID.Border.Class = "TextBoxBorder"
        Me.cmbUMID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbUMID.Cached = Nothing
        Me.cmbUMID.CacheID = Nothing
        Me.cmbUMID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbUMID.ColumnHeadersVisible = True
        Me.cmbUMID.ColumnShow = CType(2, Byte)
        Me.cmbUMID.FillterVisible = False
        Me.cmbUMID.FocusHighlightEnabled = True
        Me.cmbUMID.iAllow = CType(0, Byte)
        Me.cmbUMID.iOption = CType(0, Byte)
        Me.cmbUMID.IsASCII = True
        Me.cmbUMID.IsEmbed = False
        Me.cmbUMID.IsUseSP = False
        Me.cmbUMID.Location = New System.Drawing.Point(504, 10)
        Me.cmbUMID.LockedEdit = True
        Me.cmbUMID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbUMID.Name = "cmbUMID"
        Me.cmbUMID.PreventEnterBeep = True
        Me.cmbUMID.RowHeadersVisible = True
        Me.cmbUMID.SelectedIndex = -1
        Me.cmbUMID.SelectedValue = ""
        Me.cmbUMID.Size = New System.Drawing.Size(70, 20)
        Me.cmbUMID.SQLSearchID = Nothing
        Me.cmbUMID.SQLTableName = Nothing
        Me.cmbUMID.SQLValueMember = Nothing
        Me.cmbUMID.TabIndex = 5
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(432, 10)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(70, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 4
        Me.JS_Label4.Text = "Đơn vị tính:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'txtBarcode
        '
        Me.txtBarcode.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtBarcode.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBarcode.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtBarcode.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBarcode.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBarcode.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBarcode.Border.Class = "TextBoxBorder"
        Me.txtBarcode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBarcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBarcode.FocusHighlightEnabled = True
        Me.txtBarcode.IsASCII = True
        Me.txtBarcode.Location = New System.Drawing.Point(306, 10)
        Me.txtBarcode.LockedEdit = True
        Me.txtBarcode.MaxLength = 20
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.PreventEnterBeep = True
        Me.txtBarcode.Size = New System.Drawing.Size(120, 20)
        Me.txtBarcode.TabIndex = 3
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(222, 10)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 2
        Me.JS_Label3.Text = "Mã vạch:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'chkIsLocked
        '
        Me.chkIsLocked.AutoSize = True
        Me.chkIsLocked.Location = New System.Drawing.Point(796, 100)
        Me.chkIsLocked.LockedEdit = True
        Me.chkIsLocked.Name = "chkIsLocked"
        Me.chkIsLocked.Size = New System.Drawing.Size(101, 18)
        Me.chkIsLocked.TabIndex = 23
        Me.chkIsLocked.TabStop = False
        Me.chkIsLocked.Text = "Ngưng sử dụng"
        Me.chkIsLocked.UseVisualStyleBackColor = True
        '
        'txtAssetName
        '
        Me.txtAssetName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtAssetName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAssetName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtAssetName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAssetName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAssetName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAssetName.Border.Class = "TextBoxBorder"
        Me.txtAssetName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAssetName.FocusHighlightEnabled = True
        Me.txtAssetName.IsASCII = False
        Me.txtAssetName.Location = New System.Drawing.Point(96, 54)
        Me.txtAssetName.LockedEdit = True
        Me.txtAssetName.MaxLength = 250
        Me.txtAssetName.Name = "txtAssetName"
        Me.txtAssetName.PreventEnterBeep = True
        Me.txtAssetName.Size = New System.Drawing.Size(478, 20)
        Me.txtAssetName.TabIndex = 10
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 9
        Me.JS_Label2.Text = "Tên tài sản:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'txtAssetID
        '
        Me.txtAssetID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtAssetID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAssetID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtAssetID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAssetID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAssetID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAssetID.Border.Class = "TextBoxBorder"
        Me.txtAssetID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAssetID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAssetID.FocusHighlightEnabled = True
        Me.txtAssetID.IsASCII = True
        Me.txtAssetID.Location = New System.Drawing.Point(96, 10)
        Me.txtAssetID.LockedEdit = True
        Me.txtAssetID.MaxLength = 20
        Me.txtAssetID.Name = "txtAssetID"
        Me.txtAssetID.PreventEnterBeep = True
        Me.txtAssetID.Size = New System.Drawing.Size(120, 20)
        Me.txtAssetID.TabIndex = 1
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
        Me.JS_Label1.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Mã tài sản:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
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
        Me.dgvList.IsUsedID = True
        Me.dgvList.IsUseSearchBar = True
        Me.dgvList.IsUseSummaryBar = True
        Me.dgvList.Location = New System.Drawing.Point(0, 0)
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.Size = New System.Drawing.Size(1021, 466)
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvList.SQLException = ""
        Me.dgvList.SQLNoRow = ""
        Me.dgvList.SQLOrder = ""
        Me.dgvList.SQLResult = ""
        Me.dgvList.SQLSelect = ""
        Me.dgvList.SQLWhere = ""
        Me.dgvList.TabIndex = 0
        '
        'sptList
        '
        '
        '
        '
        Me.sptList.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.sptList.ControlBox.MenuBox.Name = ""
        Me.sptList.ControlBox.Name = ""
        Me.sptList.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.sptList.ControlBox.MenuBox, Me.sptList.ControlBox.CloseBox})
        Me.sptList.Controls.Add(Me.SuperTabControlPanel2)
        Me.sptList.Controls.Add(Me.SuperTabControlPanel1)
        Me.sptList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sptList.Location = New System.Drawing.Point(3, 3)
        Me.sptList.Name = "sptList"
        Me.sptList.ReorderTabsEnabled = True
        Me.sptList.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptList.SelectedTabIndex = 0
        Me.sptList.Size = New System.Drawing.Size(1021, 489)
        Me.sptList.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptList.TabIndex = 0
        Me.sptList.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabList, Me.tabAsset})
        Me.sptList.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.sptDetail)
        Me.SuperTabControlPanel2.Controls.Add(Me.Label2)
        Me.SuperTabControlPanel2.Controls.Add(Me.JS_Panel1)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(1021, 466)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.tabAsset
        '
        'sptDetail
        '
        '
        '
        '
        Me.sptDetail.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.sptDetail.ControlBox.MenuBox.Name = ""
        Me.sptDetail.ControlBox.Name = ""
        Me.sptDetail.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.sptDetail.ControlBox.MenuBox, Me.sptDetail.ControlBox.CloseBox})
        Me.sptDetail.Controls.Add(Me.SuperTabControlPanel5)
        Me.sptDetail.Controls.Add(Me.SuperTabControlPanel6)
        Me.sptDetail.Controls.Add(Me.SuperTabControlPanel3)
        Me.sptDetail.Controls.Add(Me.SuperTabControlPanel4)
        Me.sptDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sptDetail.Location = New System.Drawing.Point(0, 134)
        Me.sptDetail.Name = "sptDetail"
        Me.sptDetail.ReorderTabsEnabled = True
        Me.sptDetail.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptDetail.SelectedTabIndex = 0
        Me.sptDetail.Size = New System.Drawing.Size(1021, 332)
        Me.sptDetail.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptDetail.TabIndex = 4
        Me.sptDetail.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabPlan, Me.tabTranfer, Me.tabPart, Me.tabCfg})
        Me.sptDetail.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        '
        'SuperTabControlPanel5
        '
        Me.SuperTabControlPanel5.Controls.Add(Me.Panel3)
        Me.SuperTabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel5.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel5.Name = "SuperTabControlPanel5"
        Me.SuperTabControlPanel5.Size = New System.Drawing.Size(1021, 309)
        Me.SuperTabControlPanel5.TabIndex = 0
        Me.SuperTabControlPanel5.TabItem = Me.tabPlan
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.dgvPlan)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1021, 309)
        Me.Panel3.TabIndex = 3
        '
        'dgvPlan
        '
        Me.dgvPlan.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Linen
        Me.dgvPlan.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvPlan.AutoColumnsName = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPlan.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvPlan.ControlAutoShow = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPlan.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvPlan.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvPlan.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvPlan.IsFindAuto = True
        Me.dgvPlan.IsHideZero = True
        Me.dgvPlan.IsMenu = True
        Me.dgvPlan.IsShow = False
        Me.dgvPlan.IsUsedID = False
        Me.dgvPlan.Location = New System.Drawing.Point(96, 40)
        Me.dgvPlan.LockedEdit = False
        Me.dgvPlan.Name = "dgvPlan"
        Me.dgvPlan.ShowRowNumber = True
        Me.dgvPlan.Size = New System.Drawing.Size(78, 51)
        Me.dgvPlan.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvPlan.TabIndex = 4
        '
        'tabPlan
        '
        Me.tabPlan.AttachedControl = Me.SuperTabControlPanel5
        Me.tabPlan.GlobalItem = False
        Me.tabPlan.Name = "tabPlan"
        Me.tabPlan.Text = "Thông tin Bảo trì"
        '
        'SuperTabControlPanel6
        '
        Me.SuperTabControlPanel6.Controls.Add(Me.Panel4)
        Me.SuperTabControlPanel6.Controls.Add(Me.Bar3)
        Me.SuperTabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel6.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel6.Name = "SuperTabControlPanel6"
        Me.SuperTabControlPanel6.Size = New System.Drawing.Size(1021, 309)
        Me.SuperTabControlPanel6.TabIndex = 0
        Me.SuperTabControlPanel6.TabItem = Me.tabCfg
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.dgvCfg)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 28)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1021, 281)
        Me.Panel4.TabIndex = 3
        '
        'dgvCfg
        '
        Me.dgvCfg.AllowUserToDeleteRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Linen
        Me.dgvCfg.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvCfg.AutoColumnsName = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCfg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvCfg.ControlAutoShow = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCfg.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgvCfg.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvCfg.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvCfg.IsFindAuto = True
        Me.dgvCfg.IsHideZero = True
        Me.dgvCfg.IsMenu = True
        Me.dgvCfg.IsShow = False
        Me.dgvCfg.IsUsedID = False
        Me.dgvCfg.Location = New System.Drawing.Point(96, 40)
        Me.dgvCfg.LockedEdit = False
        Me.dgvCfg.Name = "dgvCfg"
        Me.dgvCfg.ShowRowNumber = True
        Me.dgvCfg.Size = New System.Drawing.Size(78, 51)
        Me.dgvCfg.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvCfg.TabIndex = 4
        '
        'Bar3
        '
        Me.Bar3.AntiAlias = True
        Me.Bar3.BarType = DevComponents.DotNetBar.eBarType.ToolBar
        Me.Bar3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bar3.DockSide = DevComponents.DotNetBar.eDockSide.Document
        Me.Bar3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Bar3.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnCfgEdit, Me.btnCfgSave, Me.btnCfgUndo, Me.btnCfgDel})
        Me.Bar3.ItemSpacing = 10
        Me.Bar3.Location = New System.Drawing.Point(0, 0)
        Me.Bar3.Name = "Bar3"
        Me.Bar3.Size = New System.Drawing.Size(1021, 28)
        Me.Bar3.Stretch = True
        Me.Bar3.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Bar3.TabIndex = 4
        Me.Bar3.TabStop = False
        Me.Bar3.Text = "Bar1"
        '
        'btnCfgEdit
        '
        Me.btnCfgEdit.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnCfgEdit.Name = "btnCfgEdit"
        Me.btnCfgEdit.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnCfgCopy, Me.btnCfgExcel})
        Me.btnCfgEdit.Symbol = ChrW(&HF00C)
        Me.btnCfgEdit.SymbolColor = System.Drawing.Color.OrangeRed
        Me.btnCfgEdit.SymbolSize = 15.0!
        Me.btnCfgEdit.Text = "Sửa"
        '
        'btnCfgCopy
        '
        Me.btnCfgCopy.Name = "btnCfgCopy"
        Me.btnCfgCopy.Symbol = ChrW(&HF0F6)
        Me.btnCfgCopy.SymbolColor = System.Drawing.Color.DarkGreen
        Me.btnCfgCopy.SymbolSize = 14.0!
        Me.btnCfgCopy.Text = "Sao chép từ TS khác"
        '
        'btnCfgExcel
        '
        Me.btnCfgExcel.Image = Global.Cyvotor.FM.My.Resources.Resources.Excel
        Me.btnCfgExcel.Name = "btnCfgExcel"
        Me.btnCfgExcel.Text = "Nhận từ Excel"
        '
        'btnCfgSave
        '
        Me.btnCfgSave.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnCfgSave.Name = "btnCfgSave"
        Me.btnCfgSave.Symbol = ChrW(&HF019)
        Me.btnCfgSave.SymbolColor = System.Drawing.Color.OrangeRed
        Me.btnCfgSave.SymbolSize = 15.0!
        Me.btnCfgSave.Text = "Lưu"
        '
        'btnCfgUndo
        '
        Me.btnCfgUndo.BeginGroup = True
        Me.btnCfgUndo.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnCfgUndo.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.btnCfgUndo.Name = "btnCfgUndo"
        Me.btnCfgUndo.Symbol = ChrW(&HF05E)
        Me.btnCfgUndo.SymbolColor = System.Drawing.Color.OrangeRed
        Me.btnCfgUndo.SymbolSize = 15.0!
        Me.btnCfgUndo.Text = "Khôi phục"
        '
        'btnCfgDel
        '
        Me.btnCfgDel.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnCfgDel.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Center
        Me.btnCfgDel.Name = "btnCfgDel"
        Me.btnCfgDel.Symbol = ChrW(&HF05E)
        Me.btnCfgDel.SymbolColor = System.Drawing.Color.OrangeRed
        Me.btnCfgDel.SymbolSize = 14.0!
        Me.btnCfgDel.Text = "Xóa dòng"
        '
        'tabCfg
        '
        Me.tabCfg.AttachedControl = Me.SuperTabControlPanel6
        Me.tabCfg.GlobalItem = False
        Me.tabCfg.Name = "tabCfg"
        Me.tabCfg.Text = "Chi tiết máy"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.Panel1)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(1021, 309)
        Me.SuperTabControlPanel3.TabIndex = 0
        Me.SuperTabControlPanel3.TabItem = Me.tabPart
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvPart)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1021, 309)
        Me.Panel1.TabIndex = 0
        '
        'dgvPart
        '
        Me.dgvPart.AllowUserToDeleteRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Linen
        Me.dgvPart.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvPart.AutoColumnsName = True
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPart.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvPart.ControlAutoShow = True
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPart.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgvPart.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvPart.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvPart.IsFindAuto = True
        Me.dgvPart.IsHideZero = True
        Me.dgvPart.IsMenu = True
        Me.dgvPart.IsShow = False
        Me.dgvPart.IsUsedID = False
        Me.dgvPart.Location = New System.Drawing.Point(96, 40)
        Me.dgvPart.LockedEdit = False
        Me.dgvPart.Name = "dgvPart"
        Me.dgvPart.ShowRowNumber = True
        Me.dgvPart.Size = New System.Drawing.Size(78, 51)
        Me.dgvPart.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvPart.TabIndex = 4
        '
        'tabPart
        '
        Me.tabPart.AttachedControl = Me.SuperTabControlPanel3
        Me.tabPart.GlobalItem = False
        Me.tabPart.Name = "tabPart"
        Me.tabPart.Text = "Phụ tùng"
        '
        'SuperTabControlPanel4
        '
        Me.SuperTabControlPanel4.Controls.Add(Me.Panel2)
        Me.SuperTabControlPanel4.Controls.Add(Me.Bar1)
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(1021, 309)
        Me.SuperTabControlPanel4.TabIndex = 0
        Me.SuperTabControlPanel4.TabItem = Me.tabTranfer
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.dgvTranfer)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 27)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1021, 282)
        Me.Panel2.TabIndex = 3
        '
        'dgvTranfer
        '
        Me.dgvTranfer.AllowUserToDeleteRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Linen
        Me.dgvTranfer.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvTranfer.AutoColumnsName = True
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTranfer.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvTranfer.ControlAutoShow = True
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTranfer.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgvTranfer.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvTranfer.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvTranfer.IsFindAuto = True
        Me.dgvTranfer.IsHideZero = True
        Me.dgvTranfer.IsMenu = True
        Me.dgvTranfer.IsShow = False
        Me.dgvTranfer.IsUsedID = False
        Me.dgvTranfer.Location = New System.Drawing.Point(96, 40)
        Me.dgvTranfer.LockedEdit = False
        Me.dgvTranfer.Name = "dgvTranfer"
        Me.dgvTranfer.ShowRowNumber = True
        Me.dgvTranfer.Size = New System.Drawing.Size(78, 51)
        Me.dgvTranfer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvTranfer.TabIndex = 4
        '
        'Bar1
        '
        Me.Bar1.AntiAlias = True
        Me.Bar1.BarType = DevComponents.DotNetBar.eBarType.ToolBar
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bar1.DockSide = DevComponents.DotNetBar.eDockSide.Document
        Me.Bar1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnTranferAdd, Me.btnTranferEdit, Me.btnTranferDel})
        Me.Bar1.ItemSpacing = 10
        Me.Bar1.Location = New System.Drawing.Point(0, 0)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(1021, 27)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Bar1.TabIndex = 4
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "Bar1"
        '
        'btnTranferAdd
        '
        Me.btnTranferAdd.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnTranferAdd.Name = "btnTranferAdd"
        Me.btnTranferAdd.Symbol = ChrW(&HF055)
        Me.btnTranferAdd.SymbolColor = System.Drawing.Color.OrangeRed
        Me.btnTranferAdd.SymbolSize = 14.0!
        Me.btnTranferAdd.Text = "Thêm"
        '
        'btnTranferEdit
        '
        Me.btnTranferEdit.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnTranferEdit.Name = "btnTranferEdit"
        Me.btnTranferEdit.Symbol = ChrW(&HF00C)
        Me.btnTranferEdit.SymbolColor = System.Drawing.Color.OrangeRed
        Me.btnTranferEdit.SymbolSize = 14.0!
        Me.btnTranferEdit.Text = "Sửa"
        '
        'btnTranferDel
        '
        Me.btnTranferDel.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnTranferDel.Name = "btnTranferDel"
        Me.btnTranferDel.Symbol = ChrW(&HF05E)
        Me.btnTranferDel.SymbolColor = System.Drawing.Color.OrangeRed
        Me.btnTranferDel.SymbolSize = 14.0!
        Me.btnTranferDel.Text = "Xóa"
        '
        'tabTranfer
        '
        Me.tabTranfer.AttachedControl = Me.SuperTabControlPanel4
        Me.tabTranfer.GlobalItem = False
        Me.tabTranfer.Name = "tabTranfer"
        Me.tabTranfer.Text = "Bộ Phận QL"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(0, 129)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1021, 5)
        Me.Label2.TabIndex = 3
        '
        'tabAsset
        '
        Me.tabAsset.AttachedControl = Me.SuperTabControlPanel2
        Me.tabAsset.GlobalItem = False
        Me.tabAsset.Name = "tabAsset"
        Me.tabAsset.Text = "Chi Tiết"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.dgvList)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(1021, 466)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.tabList
        '
        'tabList
        '
        Me.tabList.AttachedControl = Me.SuperTabControlPanel1
        Me.tabList.GlobalItem = False
        Me.tabList.Name = "tabList"
        Me.tabList.Text = "Danh sách"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Location = New System.Drawing.Point(3, 492)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1021, 5)
        Me.Label1.TabIndex = 2
        '
        'JS_ActionBarList
        '
        Me.JS_ActionBarList.AddEnable = True
        Me.JS_ActionBarList.AddImage = CType(resources.GetObject("JS_ActionBarList.AddImage"), System.Drawing.Image)
        Me.JS_ActionBarList.AddText = "&Thêm"
        Me.JS_ActionBarList.AddVisible = True
        Me.JS_ActionBarList.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_ActionBarList.BarVisible = True
        Me.JS_ActionBarList.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_ActionBarList.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_ActionBarList.CanAdd = False
        Me.JS_ActionBarList.CanAP = False
        Me.JS_ActionBarList.CanCL = False
        Me.JS_ActionBarList.CanDel = False
        Me.JS_ActionBarList.CanEdit = False
        Me.JS_ActionBarList.CanLK = False
        Me.JS_ActionBarList.CanOP = False
        Me.JS_ActionBarList.CanPrt = False
        Me.JS_ActionBarList.CanRL = False
        Me.JS_ActionBarList.CanUL = False
        Me.JS_ActionBarList.CloseEnable = True
        Me.JS_ActionBarList.CloseText = "Đó&ng"
        Me.JS_ActionBarList.CloseVisible = True
        Me.JS_ActionBarList.DelEnable = True
        Me.JS_ActionBarList.DelText = "&Xóa"
        Me.JS_ActionBarList.DelVisible = True
        Me.JS_ActionBarList.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_ActionBarList.EditEnable = True
        Me.JS_ActionBarList.EditText = "&Sửa"
        Me.JS_ActionBarList.EditVisible = True
        Me.JS_ActionBarList.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBarList.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBarList.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBarList.iPri = CType(0, Byte)
        Me.JS_ActionBarList.IsLockControl = True
        Me.JS_ActionBarList.IsPrintBar = False
        Me.JS_ActionBarList.Location = New System.Drawing.Point(3, 497)
        Me.JS_ActionBarList.Name = "JS_ActionBarList"
        Me.JS_ActionBarList.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBarList.PrintAutoExpandOnClick = False
        Me.JS_ActionBarList.PrintEnable = True
        Me.JS_ActionBarList.PrintText = "&In"
        Me.JS_ActionBarList.PrintVisible = True
        Me.JS_ActionBarList.SaveEnable = True
        Me.JS_ActionBarList.SaveText = "&Lưu"
        Me.JS_ActionBarList.SaveVisible = True
        Me.JS_ActionBarList.Size = New System.Drawing.Size(1021, 26)
        Me.JS_ActionBarList.Status = CType(3, Byte)
        Me.JS_ActionBarList.TabIndex = 3
        Me.JS_ActionBarList.UndoEnable = True
        Me.JS_ActionBarList.UndoText = "&Khôi Phục"
        Me.JS_ActionBarList.UndoVisible = True
        Me.JS_ActionBarList.Value = CType(0, Byte)
        '
        'FM_frmAssetList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1027, 526)
        Me.Controls.Add(Me.sptList)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_ActionBarList)
        Me.KeyPreview = True
        Me.Name = "FM_frmAssetList"
        Me.Status = CType(3, Byte)
        Me.Text = "Thông tin tài sản"
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        CType(Me.nudFMLife, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudModelYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sptList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptList.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.sptDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptDetail.ResumeLayout(False)
        Me.SuperTabControlPanel5.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.dgvPlan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel6.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.dgvCfg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bar3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvPart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.dgvTranfer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
