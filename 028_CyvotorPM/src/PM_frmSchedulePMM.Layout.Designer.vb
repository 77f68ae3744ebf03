Partial Class PM_frmSchedulePMM
    Inherits Cyvotor.Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PM_frmSchedulePMM))
        Me.ExpandablePanel1 = New DevComponents.DotNetBar.ExpandablePanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.JS_Panel2 = New Cyvotor.Libs.JS_Panel()
        Me.dgvDetail = New Cyvotor.Libs.JS_GridX()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlOption = New Cyvotor.Libs.JS_Panel()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.cmbCreatorID = New Cyvotor.Libs.JS_ComboEx()
        Me.opt5 = New Cyvotor.Libs.JS_RadioButton()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.cmbStoreID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.txtPMID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx()
        Me.opt4 = New Cyvotor.Libs.JS_RadioButton()
        Me.opt3 = New Cyvotor.Libs.JS_RadioButton()
        Me.opt2 = New Cyvotor.Libs.JS_RadioButton()
        Me.opt1 = New Cyvotor.Libs.JS_RadioButton()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.cmbStageID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.cmbObjectID = New Cyvotor.Libs.JS_ComboEx()
        Me.txtSOID = New Cyvotor.Libs.JS_TextBox()
        Me.btnData = New Cyvotor.Libs.JS_Button()
        Me.Chart1 = New Braincase.GanttChart.Chart()
        Me.mnuContext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuContext1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContext2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpandablePanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.JS_Panel2.SuspendLayout()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOption.SuspendLayout()
        Me.mnuContext.SuspendLayout()
        Me.SuspendLayout()
        '
        'ExpandablePanel1
        '
        Me.ExpandablePanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.ExpandablePanel1.CollapseDirection = DevComponents.DotNetBar.eCollapseDirection.TopToBottom
        Me.ExpandablePanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ExpandablePanel1.Controls.Add(Me.Panel1)
        Me.ExpandablePanel1.DisabledBackColor = System.Drawing.Color.Empty
        Me.ExpandablePanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ExpandablePanel1.ExpandOnTitleClick = True
        Me.ExpandablePanel1.HideControlsWhenCollapsed = True
        Me.ExpandablePanel1.Location = New System.Drawing.Point(3, 295)
        Me.ExpandablePanel1.Name = "ExpandablePanel1"
        Me.ExpandablePanel1.Size = New System.Drawing.Size(901, 190)
        '
        '
        '
        Me.ExpandablePanel1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandablePanel1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ExpandablePanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExpandablePanel1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.ExpandablePanel1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpandablePanel1.Style.GradientAngle = 90
        Me.ExpandablePanel1.TabIndex = 0
        Me.ExpandablePanel1.TitleHeight = 20
        '
        '
        '
        Me.ExpandablePanel1.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel1.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandablePanel1.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ExpandablePanel1.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.ExpandablePanel1.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandablePanel1.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.ExpandablePanel1.TitleStyle.GradientAngle = 90
        Me.ExpandablePanel1.TitleText = "Chi tiết"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Panel1.Controls.Add(Me.JS_Panel2)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.pnlOption)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 20)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(901, 170)
        Me.Panel1.TabIndex = 1
        '
        'JS_Panel2
        '
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.dgvDetail)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel2.Location = New System.Drawing.Point(353, 0)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(548, 170)
        Me.JS_Panel2.TabIndex = 2
        Me.JS_Panel2.Value = 0
        '
        'dgvDetail
        '
        Me.dgvDetail.AllowUserToAddRows = False
        Me.dgvDetail.AllowUserToDeleteRows = False
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.Linen
        Me.dgvDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle23
        Me.dgvDetail.AutoColumnsName = True
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.dgvDetail.ControlAutoShow = True
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDetail.DefaultCellStyle = DataGridViewCellStyle25
        Me.dgvDetail.EnabledTop = True
        Me.dgvDetail.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.None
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
        Me.dgvDetail.Location = New System.Drawing.Point(91, 19)
        Me.dgvDetail.LockedEdit = False
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.ShowRowNumber = True
        Me.dgvDetail.Size = New System.Drawing.Size(111, 126)
        Me.dgvDetail.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvDetail.SQLException = ""
        Me.dgvDetail.SQLNoRow = ""
        Me.dgvDetail.SQLOrder = ""
        Me.dgvDetail.SQLResult = ""
        Me.dgvDetail.SQLSelect = ""
        Me.dgvDetail.SQLWhere = ""
        Me.dgvDetail.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label2.Location = New System.Drawing.Point(348, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(5, 170)
        Me.Label2.TabIndex = 1
        '
        'pnlOption
        '
        Me.pnlOption.BorderColor = System.Drawing.Color.SteelBlue
        Me.pnlOption.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.pnlOption.Controls.Add(Me.JS_Label7)
        Me.pnlOption.Controls.Add(Me.cmbCreatorID)
        Me.pnlOption.Controls.Add(Me.opt5)
        Me.pnlOption.Controls.Add(Me.JS_Label6)
        Me.pnlOption.Controls.Add(Me.cmbStoreID)
        Me.pnlOption.Controls.Add(Me.JS_Label5)
        Me.pnlOption.Controls.Add(Me.txtPMID)
        Me.pnlOption.Controls.Add(Me.JS_Label4)
        Me.pnlOption.Controls.Add(Me.cmbBranchID)
        Me.pnlOption.Controls.Add(Me.opt4)
        Me.pnlOption.Controls.Add(Me.opt3)
        Me.pnlOption.Controls.Add(Me.opt2)
        Me.pnlOption.Controls.Add(Me.opt1)
        Me.pnlOption.Controls.Add(Me.JS_Label3)
        Me.pnlOption.Controls.Add(Me.cmbStageID)
        Me.pnlOption.Controls.Add(Me.JS_Label2)
        Me.pnlOption.Controls.Add(Me.JS_Label1)
        Me.pnlOption.Controls.Add(Me.cmbObjectID)
        Me.pnlOption.Controls.Add(Me.txtSOID)
        Me.pnlOption.Controls.Add(Me.btnData)
        Me.pnlOption.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlOption.Location = New System.Drawing.Point(0, 0)
        Me.pnlOption.Name = "pnlOption"
        Me.pnlOption.Size = New System.Drawing.Size(348, 170)
        Me.pnlOption.TabIndex = 0
        Me.pnlOption.Value = 1
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.Black
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(14, 138)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(63, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 12
        Me.JS_Label7.Text = "Người lập:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'cmbCreatorID
        '
        Me.cmbCreatorID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbCreatorID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCreatorID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbCreatorID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCreatorID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCreatorID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCreatorID.Border.Class = "TextBoxBorder"
        Me.cmbCreatorID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbCreatorID.Cached = Nothing
        Me.cmbCreatorID.CacheID = Nothing
        Me.cmbCreatorID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbCreatorID.ColumnHeadersVisible = True
        Me.cmbCreatorID.ColumnShow = CType(2, Byte)
        Me.cmbCreatorID.FillterVisible = False
        Me.cmbCreatorID.FocusHighlightEnabled = True
        Me.cmbCreatorID.iAllow = CType(0, Byte)
        Me.cmbCreatorID.iOption = CType(0, Byte)
        Me.cmbCreatorID.IsASCII = True
        Me.cmbCreatorID.IsEmbed = False
        Me.cmbCreatorID.IsUseSP = False
        Me.cmbCreatorID.Location = New System.Drawing.Point(80, 138)
        Me.cmbCreatorID.LockedEdit = False
        Me.cmbCreatorID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbCreatorID.Name = "cmbCreatorID"
        Me.cmbCreatorID.PreventEnterBeep = True
        Me.cmbCreatorID.RowHeadersVisible = True
        Me.cmbCreatorID.SelectedIndex = -1
        Me.cmbCreatorID.SelectedValue = ""
        Me.cmbCreatorID.Size = New System.Drawing.Size(110, 20)
        Me.cmbCreatorID.SQLSearchID = Nothing
        Me.cmbCreatorID.SQLTableName = Nothing
        Me.cmbCreatorID.SQLValueMember = Nothing
        Me.cmbCreatorID.TabIndex = 13
        '
        'opt5
        '
        Me.opt5.AutoSize = True
        Me.opt5.Location = New System.Drawing.Point(197, 95)
        Me.opt5.LockedEdit = False
        Me.opt5.Name = "opt5"
        Me.opt5.Size = New System.Drawing.Size(134, 18)
        Me.opt5.TabIndex = 18
        Me.opt5.Text = "Kho xuất - Nguyên liệu"
        Me.opt5.UseVisualStyleBackColor = True
        Me.opt5.Value = CType(5, Byte)
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.Black
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(14, 116)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(63, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 10
        Me.JS_Label6.Text = "Kho nhập:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'cmbStoreID
        '
        Me.cmbStoreID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbStoreID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbStoreID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbStoreID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbStoreID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbStoreID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbStoreID.Border.Class = "TextBoxBorder"
        Me.cmbStoreID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbStoreID.Cached = Nothing
        Me.cmbStoreID.CacheID = Nothing
        Me.cmbStoreID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbStoreID.ColumnHeadersVisible = True
        Me.cmbStoreID.ColumnShow = CType(2, Byte)
        Me.cmbStoreID.FillterVisible = False
        Me.cmbStoreID.FocusHighlightEnabled = True
        Me.cmbStoreID.iAllow = CType(0, Byte)
        Me.cmbStoreID.iOption = CType(0, Byte)
        Me.cmbStoreID.IsASCII = True
        Me.cmbStoreID.IsEmbed = False
        Me.cmbStoreID.IsUseSP = False
        Me.cmbStoreID.Location = New System.Drawing.Point(80, 116)
        Me.cmbStoreID.LockedEdit = False
        Me.cmbStoreID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbStoreID.Name = "cmbStoreID"
        Me.cmbStoreID.PreventEnterBeep = True
        Me.cmbStoreID.RowHeadersVisible = True
        Me.cmbStoreID.SelectedIndex = -1
        Me.cmbStoreID.SelectedValue = ""
        Me.cmbStoreID.Size = New System.Drawing.Size(110, 20)
        Me.cmbStoreID.SQLSearchID = Nothing
        Me.cmbStoreID.SQLTableName = Nothing
        Me.cmbStoreID.SQLValueMember = Nothing
        Me.cmbStoreID.TabIndex = 11
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.Black
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(14, 50)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(63, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 4
        Me.JS_Label5.Text = "LSX/LGC:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'txtPMID
        '
        Me.txtPMID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtPMID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPMID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtPMID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPMID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPMID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPMID.Border.Class = "TextBoxBorder"
        Me.txtPMID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPMID.ButtonCustom.Visible = True
        Me.txtPMID.FocusHighlightEnabled = True
        Me.txtPMID.IsASCII = True
        Me.txtPMID.Location = New System.Drawing.Point(80, 50)
        Me.txtPMID.LockedEdit = False
        Me.txtPMID.MaxLength = 15
        Me.txtPMID.Name = "txtPMID"
        Me.txtPMID.PreventEnterBeep = True
        Me.txtPMID.Size = New System.Drawing.Size(110, 20)
        Me.txtPMID.TabIndex = 5
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.Black
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(14, 6)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(63, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 0
        Me.JS_Label4.Text = "Chi nhánh:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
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
        Me.cmbBranchID.Location = New System.Drawing.Point(80, 6)
        Me.cmbBranchID.LockedEdit = False
        Me.cmbBranchID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbBranchID.Name = "cmbBranchID"
        Me.cmbBranchID.PreventEnterBeep = True
        Me.cmbBranchID.RowHeadersVisible = True
        Me.cmbBranchID.SelectedIndex = -1
        Me.cmbBranchID.SelectedValue = ""
        Me.cmbBranchID.Size = New System.Drawing.Size(110, 20)
        Me.cmbBranchID.SQLSearchID = Nothing
        Me.cmbBranchID.SQLTableName = Nothing
        Me.cmbBranchID.SQLValueMember = Nothing
        Me.cmbBranchID.TabIndex = 1
        '
        'opt4
        '
        Me.opt4.AutoSize = True
        Me.opt4.Location = New System.Drawing.Point(197, 73)
        Me.opt4.LockedEdit = False
        Me.opt4.Name = "opt4"
        Me.opt4.Size = New System.Drawing.Size(139, 18)
        Me.opt4.TabIndex = 17
        Me.opt4.Text = "Đơn hàng - Nguyên liệu"
        Me.opt4.UseVisualStyleBackColor = True
        Me.opt4.Value = CType(4, Byte)
        '
        'opt3
        '
        Me.opt3.AutoSize = True
        Me.opt3.Location = New System.Drawing.Point(197, 51)
        Me.opt3.LockedEdit = False
        Me.opt3.Name = "opt3"
        Me.opt3.Size = New System.Drawing.Size(139, 18)
        Me.opt3.TabIndex = 16
        Me.opt3.Text = "Đối tượng - Nguyên liệu"
        Me.opt3.UseVisualStyleBackColor = True
        Me.opt3.Value = CType(3, Byte)
        '
        'opt2
        '
        Me.opt2.AutoSize = True
        Me.opt2.Location = New System.Drawing.Point(197, 29)
        Me.opt2.LockedEdit = False
        Me.opt2.Name = "opt2"
        Me.opt2.Size = New System.Drawing.Size(143, 18)
        Me.opt2.TabIndex = 15
        Me.opt2.Text = "Công đoạn - Nguyên liệu"
        Me.opt2.UseVisualStyleBackColor = True
        Me.opt2.Value = CType(2, Byte)
        '
        'opt1
        '
        Me.opt1.AutoSize = True
        Me.opt1.Checked = True
        Me.opt1.Location = New System.Drawing.Point(197, 7)
        Me.opt1.LockedEdit = False
        Me.opt1.Name = "opt1"
        Me.opt1.Size = New System.Drawing.Size(150, 18)
        Me.opt1.TabIndex = 14
        Me.opt1.TabStop = True
        Me.opt1.Text = "Lệnh SX/GC - Nguyên liệu"
        Me.opt1.UseVisualStyleBackColor = True
        Me.opt1.Value = CType(1, Byte)
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.Black
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(14, 94)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(63, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 8
        Me.JS_Label3.Text = "Công đoạn:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'cmbStageID
        '
        Me.cmbStageID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbStageID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbStageID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbStageID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbStageID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbStageID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbStageID.Border.Class = "TextBoxBorder"
        Me.cmbStageID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbStageID.Cached = Nothing
        Me.cmbStageID.CacheID = Nothing
        Me.cmbStageID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbStageID.ColumnHeadersVisible = True
        Me.cmbStageID.ColumnShow = CType(2, Byte)
        Me.cmbStageID.FillterVisible = False
        Me.cmbStageID.FocusHighlightEnabled = True
        Me.cmbStageID.iAllow = CType(0, Byte)
        Me.cmbStageID.iOption = CType(0, Byte)
        Me.cmbStageID.IsASCII = True
        Me.cmbStageID.IsEmbed = False
        Me.cmbStageID.IsUseSP = False
        Me.cmbStageID.Location = New System.Drawing.Point(80, 94)
        Me.cmbStageID.LockedEdit = False
        Me.cmbStageID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbStageID.Name = "cmbStageID"
        Me.cmbStageID.PreventEnterBeep = True
        Me.cmbStageID.RowHeadersVisible = True
        Me.cmbStageID.SelectedIndex = -1
        Me.cmbStageID.SelectedValue = ""
        Me.cmbStageID.Size = New System.Drawing.Size(110, 20)
        Me.cmbStageID.SQLSearchID = Nothing
        Me.cmbStageID.SQLTableName = Nothing
        Me.cmbStageID.SQLValueMember = Nothing
        Me.cmbStageID.TabIndex = 9
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.Black
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(14, 72)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(63, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 6
        Me.JS_Label2.Text = "Đối tượng:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.Black
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(14, 28)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(63, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 2
        Me.JS_Label1.Text = "Đơn hàng:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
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
        Me.cmbObjectID.Location = New System.Drawing.Point(80, 72)
        Me.cmbObjectID.LockedEdit = False
        Me.cmbObjectID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbObjectID.Name = "cmbObjectID"
        Me.cmbObjectID.PreventEnterBeep = True
        Me.cmbObjectID.RowHeadersVisible = True
        Me.cmbObjectID.SelectedIndex = -1
        Me.cmbObjectID.SelectedValue = ""
        Me.cmbObjectID.Size = New System.Drawing.Size(110, 20)
        Me.cmbObjectID.SQLSearchID = Nothing
        Me.cmbObjectID.SQLTableName = Nothing
        Me.cmbObjectID.SQLValueMember = Nothing
        Me.cmbObjectID.TabIndex = 7
        '
        'txtSOID
        '
        Me.txtSOID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtSOID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSOID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtSOID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSOID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSOID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSOID.Border.Class = "TextBoxBorder"
        Me.txtSOID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSOID.ButtonCustom.Visible = True
        Me.txtSOID.FocusHighlightEnabled = True
        Me.txtSOID.IsASCII = True
        Me.txtSOID.Location = New System.Drawing.Point(80, 28)
        Me.txtSOID.LockedEdit = False
        Me.txtSOID.MaxLength = 15
        Me.txtSOID.Name = "txtSOID"
        Me.txtSOID.PreventEnterBeep = True
        Me.txtSOID.Size = New System.Drawing.Size(110, 20)
        Me.txtSOID.TabIndex = 3
        '
        'btnData
        '
        Me.btnData.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnData.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnData.Image = My.Resources.Resources.Tag
        Me.btnData.Location = New System.Drawing.Point(240, 138)
        Me.btnData.LockedEdit = False
        Me.btnData.Name = "btnData"
        Me.btnData.Size = New System.Drawing.Size(88, 24)
        Me.btnData.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnData.TabIndex = 19
        Me.btnData.Tag2 = Nothing
        Me.btnData.Text = "Đọc dữ liệu"
        '
        'Chart1
        '
        Me.Chart1.AllowTaskDragDrop = False
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart1.FullDateStringFormat = Nothing
        Me.Chart1.Location = New System.Drawing.Point(3, 3)
        Me.Chart1.Margin = New System.Windows.Forms.Padding(0)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Size = New System.Drawing.Size(901, 292)
        Me.Chart1.TabIndex = 1
        Me.Chart1.TimeScaleDisplay = Braincase.GanttChart.TimeScaleDisplay.DayOfMonth
        '
        'mnuContext
        '
        Me.mnuContext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuContext1, Me.mnuContext2})
        Me.mnuContext.Name = "mnuContext"
        Me.mnuContext.Size = New System.Drawing.Size(168, 48)
        '
        'mnuContext1
        '
        Me.mnuContext1.Image = My.Resources.Resources.Edit
        Me.mnuContext1.Name = "mnuContext1"
        Me.mnuContext1.Size = New System.Drawing.Size(167, 22)
        Me.mnuContext1.Text = "Sửa Lịch cấp NL"
        '
        'mnuContext2
        '
        Me.mnuContext2.Image = My.Resources.Resources.Tag
        Me.mnuContext2.Name = "mnuContext2"
        Me.mnuContext2.Size = New System.Drawing.Size(167, 22)
        Me.mnuContext2.Text = "Mở Lệnh sản xuất"
        '
        'PM_frmSchedulePMM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(907, 488)
        Me.Controls.Add(Me.Chart1)
        Me.Controls.Add(Me.ExpandablePanel1)
        Me.KeyPreview = True
        Me.Name = "PM_frmSchedulePMM"
        Me.Text = "Lịch cấp nguyên liệu SX"
        Me.ExpandablePanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.JS_Panel2.ResumeLayout(False)
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOption.ResumeLayout(False)
        Me.pnlOption.PerformLayout()
        Me.mnuContext.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
