<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SI_frmMasterPlanIVB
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
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Me.JS_Label1 = New Cyvotor.Libs.JS_Label
    Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl
    Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel
    Me.Panel2 = New System.Windows.Forms.Panel
    Me.dgvVirtual = New Cyvotor.Libs.JS_GridX
    Me.JS_FillterVirtual = New Cyvotor.Libs.JS_Fillter
    Me.tab2 = New DevComponents.DotNetBar.SuperTabItem
    Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel
    Me.Panel1 = New System.Windows.Forms.Panel
    Me.dgvBal = New Cyvotor.Libs.JS_GridX
    Me.JS_FillterBal = New Cyvotor.Libs.JS_Fillter
    Me.tab1 = New DevComponents.DotNetBar.SuperTabItem
    Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel
    Me.tab3 = New DevComponents.DotNetBar.SuperTabItem
    Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
    Me.Panel3 = New System.Windows.Forms.Panel
    Me.dgvReady = New Cyvotor.Libs.JS_GridX
    Me.JS_FillterReady = New Cyvotor.Libs.JS_Fillter
    CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuperTabControl1.SuspendLayout()
    Me.SuperTabControlPanel2.SuspendLayout()
    Me.Panel2.SuspendLayout()
    CType(Me.dgvVirtual, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.JS_FillterVirtual, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuperTabControlPanel1.SuspendLayout()
    Me.Panel1.SuspendLayout()
    CType(Me.dgvBal, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.JS_FillterBal, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuperTabControlPanel3.SuspendLayout()
    Me.Panel3.SuspendLayout()
    CType(Me.dgvReady, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.JS_FillterReady, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'JS_Label1
    '
    Me.JS_Label1.BackColor = System.Drawing.Color.Transparent
    Me.JS_Label1.Dock = System.Windows.Forms.DockStyle.Top
    Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
    Me.JS_Label1.ForeColor = System.Drawing.Color.White
    Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
    Me.JS_Label1.GradientRightToLeft = False
    Me.JS_Label1.Location = New System.Drawing.Point(3, 29)
    Me.JS_Label1.Name = "JS_Label1"
    Me.JS_Label1.Size = New System.Drawing.Size(978, 5)
    Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
    Me.JS_Label1.TabIndex = 1
    Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.JS_Label1.UseGradient = False
    '
    'SuperTabControl1
    '
    '
    'SuperTabControl1.ControlBox
    '
    Me.SuperTabControl1.ControlBox.CloseBox.Name = ""
    '
    '
    '
    Me.SuperTabControl1.ControlBox.MenuBox.Name = ""
    Me.SuperTabControl1.ControlBox.Name = ""
    Me.SuperTabControl1.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl1.ControlBox.MenuBox, Me.SuperTabControl1.ControlBox.CloseBox})
    Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel3)
    Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel2)
    Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel1)
    Me.SuperTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SuperTabControl1.Location = New System.Drawing.Point(3, 34)
    Me.SuperTabControl1.Name = "SuperTabControl1"
    Me.SuperTabControl1.ReorderTabsEnabled = True
    Me.SuperTabControl1.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
    Me.SuperTabControl1.SelectedTabIndex = 0
    Me.SuperTabControl1.Size = New System.Drawing.Size(978, 524)
    Me.SuperTabControl1.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
    Me.SuperTabControl1.TabIndex = 2
    Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tab1, Me.tab2, Me.tab3})
    Me.SuperTabControl1.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlack
    Me.SuperTabControl1.Text = "SuperTabControl1"
    '
    'SuperTabControlPanel2
    '
    Me.SuperTabControlPanel2.Controls.Add(Me.Panel2)
    Me.SuperTabControlPanel2.Controls.Add(Me.JS_FillterVirtual)
    Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 23)
    Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
    Me.SuperTabControlPanel2.Size = New System.Drawing.Size(978, 501)
    Me.SuperTabControlPanel2.TabIndex = 0
    Me.SuperTabControlPanel2.TabItem = Me.tab2
    '
    'Panel2
    '
    Me.Panel2.Controls.Add(Me.dgvVirtual)
    Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel2.Location = New System.Drawing.Point(0, 24)
    Me.Panel2.Name = "Panel2"
    Me.Panel2.Size = New System.Drawing.Size(978, 477)
    Me.Panel2.TabIndex = 4
    '
    'dgvVirtual
    '
    Me.dgvVirtual.AllowUserToAddRows = False
    Me.dgvVirtual.AllowUserToDeleteRows = False
    DataGridViewCellStyle1.BackColor = System.Drawing.Color.Linen
    Me.dgvVirtual.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
    Me.dgvVirtual.AutoColumnsName = True
    DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
    DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.dgvVirtual.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
    Me.dgvVirtual.ControlAutoShow = True
    DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
    DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.dgvVirtual.DefaultCellStyle = DataGridViewCellStyle3
    Me.dgvVirtual.EnabledTop = True
    Me.dgvVirtual.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
    Me.dgvVirtual.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
    Me.dgvVirtual.IsFindAuto = True
    Me.dgvVirtual.IsHideZero = True
    Me.dgvVirtual.IsMenu = True
    Me.dgvVirtual.IsSearchBarEnable = True
    Me.dgvVirtual.IsShow = False
    Me.dgvVirtual.IsUseAdvMenu = False
    Me.dgvVirtual.IsUsedID = False
    Me.dgvVirtual.IsUseSearchBar = True
    Me.dgvVirtual.IsUseSummaryBar = True
    Me.dgvVirtual.Location = New System.Drawing.Point(52, 33)
    Me.dgvVirtual.LockedEdit = False
    Me.dgvVirtual.Name = "dgvVirtual"
    Me.dgvVirtual.ShowRowNumber = True
    Me.dgvVirtual.Size = New System.Drawing.Size(146, 116)
    Me.dgvVirtual.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.dgvVirtual.SQLException = ""
    Me.dgvVirtual.SQLNoRow = ""
    Me.dgvVirtual.SQLOrder = ""
    Me.dgvVirtual.SQLResult = ""
    Me.dgvVirtual.SQLSelect = ""
    Me.dgvVirtual.SQLWhere = ""
    Me.dgvVirtual.TabIndex = 0
    '
    'JS_FillterVirtual
    '
    Me.JS_FillterVirtual.AllowUserToAddRows = False
    Me.JS_FillterVirtual.AllowUserToDeleteRows = False
    Me.JS_FillterVirtual.AllowUserToResizeColumns = False
    Me.JS_FillterVirtual.AllowUserToResizeRows = False
    DataGridViewCellStyle4.BackColor = System.Drawing.Color.Linen
    Me.JS_FillterVirtual.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
    Me.JS_FillterVirtual.AutoColumnsName = True
    Me.JS_FillterVirtual.BindSource = Nothing
    DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
    DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.JS_FillterVirtual.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
    Me.JS_FillterVirtual.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.JS_FillterVirtual.ColumnHeadersVisible = False
    Me.JS_FillterVirtual.ControlAutoShow = True
    Me.JS_FillterVirtual.DataGrid = Nothing
    DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
    DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.JS_FillterVirtual.DefaultCellStyle = DataGridViewCellStyle6
    Me.JS_FillterVirtual.Dock = System.Windows.Forms.DockStyle.Top
    Me.JS_FillterVirtual.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
    Me.JS_FillterVirtual.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
    Me.JS_FillterVirtual.IsFillter = False
    Me.JS_FillterVirtual.IsFindAuto = True
    Me.JS_FillterVirtual.IsHideZero = False
    Me.JS_FillterVirtual.IsMenu = False
    Me.JS_FillterVirtual.IsShow = False
    Me.JS_FillterVirtual.IsUsedID = True
    Me.JS_FillterVirtual.Location = New System.Drawing.Point(0, 0)
    Me.JS_FillterVirtual.LockedEdit = False
    Me.JS_FillterVirtual.MultiSelect = False
    Me.JS_FillterVirtual.Name = "JS_FillterVirtual"
    Me.JS_FillterVirtual.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
    Me.JS_FillterVirtual.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.JS_FillterVirtual.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
    Me.JS_FillterVirtual.ShowRowNumber = False
    Me.JS_FillterVirtual.Size = New System.Drawing.Size(978, 24)
    Me.JS_FillterVirtual.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.JS_FillterVirtual.TabIndex = 3
    '
    'tab2
    '
    Me.tab2.AttachedControl = Me.SuperTabControlPanel2
    Me.tab2.GlobalItem = False
    Me.tab2.Name = "tab2"
    Me.tab2.Text = "Tồn kho tạm tính"
    '
    'SuperTabControlPanel1
    '
    Me.SuperTabControlPanel1.Controls.Add(Me.Panel1)
    Me.SuperTabControlPanel1.Controls.Add(Me.JS_FillterBal)
    Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 23)
    Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
    Me.SuperTabControlPanel1.Size = New System.Drawing.Size(978, 501)
    Me.SuperTabControlPanel1.TabIndex = 0
    Me.SuperTabControlPanel1.TabItem = Me.tab1
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.dgvBal)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel1.Location = New System.Drawing.Point(0, 24)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(978, 477)
    Me.Panel1.TabIndex = 2
    '
    'dgvBal
    '
    Me.dgvBal.AllowUserToAddRows = False
    Me.dgvBal.AllowUserToDeleteRows = False
    DataGridViewCellStyle7.BackColor = System.Drawing.Color.Linen
    Me.dgvBal.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
    Me.dgvBal.AutoColumnsName = True
    DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
    DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.dgvBal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
    Me.dgvBal.ControlAutoShow = True
    DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
    DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.dgvBal.DefaultCellStyle = DataGridViewCellStyle8
    Me.dgvBal.EnabledTop = True
    Me.dgvBal.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
    Me.dgvBal.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
    Me.dgvBal.IsFindAuto = True
    Me.dgvBal.IsHideZero = True
    Me.dgvBal.IsMenu = True
    Me.dgvBal.IsSearchBarEnable = True
    Me.dgvBal.IsShow = False
    Me.dgvBal.IsUseAdvMenu = False
    Me.dgvBal.IsUsedID = False
    Me.dgvBal.IsUseSearchBar = True
    Me.dgvBal.IsUseSummaryBar = True
    Me.dgvBal.Location = New System.Drawing.Point(52, 33)
    Me.dgvBal.LockedEdit = False
    Me.dgvBal.Name = "dgvBal"
    Me.dgvBal.ShowRowNumber = True
    Me.dgvBal.Size = New System.Drawing.Size(146, 116)
    Me.dgvBal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.dgvBal.SQLException = ""
    Me.dgvBal.SQLNoRow = ""
    Me.dgvBal.SQLOrder = ""
    Me.dgvBal.SQLResult = ""
    Me.dgvBal.SQLSelect = ""
    Me.dgvBal.SQLWhere = ""
    Me.dgvBal.TabIndex = 0
    '
    'JS_FillterBal
    '
    Me.JS_FillterBal.AllowUserToAddRows = False
    Me.JS_FillterBal.AllowUserToDeleteRows = False
    Me.JS_FillterBal.AllowUserToResizeColumns = False
    Me.JS_FillterBal.AllowUserToResizeRows = False
    DataGridViewCellStyle9.BackColor = System.Drawing.Color.Linen
    Me.JS_FillterBal.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
    Me.JS_FillterBal.AutoColumnsName = True
    Me.JS_FillterBal.BindSource = Nothing
    DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
    DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.JS_FillterBal.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
    Me.JS_FillterBal.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.JS_FillterBal.ColumnHeadersVisible = False
    Me.JS_FillterBal.ControlAutoShow = True
    Me.JS_FillterBal.DataGrid = Nothing
    DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
    DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.JS_FillterBal.DefaultCellStyle = DataGridViewCellStyle12
    Me.JS_FillterBal.Dock = System.Windows.Forms.DockStyle.Top
    Me.JS_FillterBal.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
    Me.JS_FillterBal.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
    Me.JS_FillterBal.IsFillter = False
    Me.JS_FillterBal.IsFindAuto = True
    Me.JS_FillterBal.IsHideZero = False
    Me.JS_FillterBal.IsMenu = False
    Me.JS_FillterBal.IsShow = False
    Me.JS_FillterBal.IsUsedID = True
    Me.JS_FillterBal.Location = New System.Drawing.Point(0, 0)
    Me.JS_FillterBal.LockedEdit = False
    Me.JS_FillterBal.MultiSelect = False
    Me.JS_FillterBal.Name = "JS_FillterBal"
    Me.JS_FillterBal.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
    Me.JS_FillterBal.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.JS_FillterBal.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
    Me.JS_FillterBal.ShowRowNumber = False
    Me.JS_FillterBal.Size = New System.Drawing.Size(978, 24)
    Me.JS_FillterBal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.JS_FillterBal.TabIndex = 1
    '
    'tab1
    '
    Me.tab1.AttachedControl = Me.SuperTabControlPanel1
    Me.tab1.GlobalItem = False
    Me.tab1.Name = "tab1"
    Me.tab1.Text = "Tồn kho hiện tại"
    '
    'SuperTabControlPanel3
    '
    Me.SuperTabControlPanel3.Controls.Add(Me.Panel3)
    Me.SuperTabControlPanel3.Controls.Add(Me.JS_FillterReady)
    Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 23)
    Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
    Me.SuperTabControlPanel3.Size = New System.Drawing.Size(978, 501)
    Me.SuperTabControlPanel3.TabIndex = 0
    Me.SuperTabControlPanel3.TabItem = Me.tab3
    '
    'tab3
    '
    Me.tab3.AttachedControl = Me.SuperTabControlPanel3
    Me.tab3.GlobalItem = False
    Me.tab3.Name = "tab3"
    Me.tab3.Text = "Tồn kho sẵn sàng"
    '
    'JS_ActionBar1
    '
    Me.JS_ActionBar1.AddEnable = True
    Me.JS_ActionBar1.AddImage = Global.Cyvotor.SI.My.Resources.Resources.Calculator16
    Me.JS_ActionBar1.AddText = "&Tính"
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
    Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
    Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
    Me.JS_ActionBar1.iPri = CType(0, Byte)
    Me.JS_ActionBar1.IsLockControl = True
    Me.JS_ActionBar1.IsPrintBar = False
    Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 3)
    Me.JS_ActionBar1.Name = "JS_ActionBar1"
    Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
    Me.JS_ActionBar1.PrintAutoExpandOnClick = False
    Me.JS_ActionBar1.PrintEnable = True
    Me.JS_ActionBar1.PrintText = "Xem/&In"
    Me.JS_ActionBar1.PrintVisible = False
    Me.JS_ActionBar1.SaveEnable = True
    Me.JS_ActionBar1.SaveText = "&Lưu"
    Me.JS_ActionBar1.SaveVisible = False
    Me.JS_ActionBar1.Size = New System.Drawing.Size(978, 26)
    Me.JS_ActionBar1.Status = CType(3, Byte)
    Me.JS_ActionBar1.TabIndex = 3
    Me.JS_ActionBar1.UndoEnable = True
    Me.JS_ActionBar1.UndoText = "&Khôi Phục"
    Me.JS_ActionBar1.UndoVisible = False
    Me.JS_ActionBar1.Value = CType(0, Byte)
    '
    'Panel3
    '
    Me.Panel3.Controls.Add(Me.dgvReady)
    Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel3.Location = New System.Drawing.Point(0, 24)
    Me.Panel3.Name = "Panel3"
    Me.Panel3.Size = New System.Drawing.Size(978, 477)
    Me.Panel3.TabIndex = 6
    '
    'dgvReady
    '
    Me.dgvReady.AllowUserToAddRows = False
    Me.dgvReady.AllowUserToDeleteRows = False
    DataGridViewCellStyle13.BackColor = System.Drawing.Color.Linen
    Me.dgvReady.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
    Me.dgvReady.AutoColumnsName = True
    DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
    DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.dgvReady.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
    Me.dgvReady.ControlAutoShow = True
    DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
    DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.dgvReady.DefaultCellStyle = DataGridViewCellStyle15
    Me.dgvReady.EnabledTop = True
    Me.dgvReady.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
    Me.dgvReady.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
    Me.dgvReady.IsFindAuto = True
    Me.dgvReady.IsHideZero = True
    Me.dgvReady.IsMenu = True
    Me.dgvReady.IsSearchBarEnable = True
    Me.dgvReady.IsShow = False
    Me.dgvReady.IsUseAdvMenu = False
    Me.dgvReady.IsUsedID = False
    Me.dgvReady.IsUseSearchBar = True
    Me.dgvReady.IsUseSummaryBar = True
    Me.dgvReady.Location = New System.Drawing.Point(52, 33)
    Me.dgvReady.LockedEdit = False
    Me.dgvReady.Name = "dgvReady"
    Me.dgvReady.ShowRowNumber = True
    Me.dgvReady.Size = New System.Drawing.Size(146, 116)
    Me.dgvReady.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.dgvReady.SQLException = ""
    Me.dgvReady.SQLNoRow = ""
    Me.dgvReady.SQLOrder = ""
    Me.dgvReady.SQLResult = ""
    Me.dgvReady.SQLSelect = ""
    Me.dgvReady.SQLWhere = ""
    Me.dgvReady.TabIndex = 0
    '
    'JS_FillterReady
    '
    Me.JS_FillterReady.AllowUserToAddRows = False
    Me.JS_FillterReady.AllowUserToDeleteRows = False
    Me.JS_FillterReady.AllowUserToResizeColumns = False
    Me.JS_FillterReady.AllowUserToResizeRows = False
    DataGridViewCellStyle16.BackColor = System.Drawing.Color.Linen
    Me.JS_FillterReady.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
    Me.JS_FillterReady.AutoColumnsName = True
    Me.JS_FillterReady.BindSource = Nothing
    DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
    DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.JS_FillterReady.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
    Me.JS_FillterReady.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.JS_FillterReady.ColumnHeadersVisible = False
    Me.JS_FillterReady.ControlAutoShow = True
    Me.JS_FillterReady.DataGrid = Nothing
    DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
    DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.JS_FillterReady.DefaultCellStyle = DataGridViewCellStyle18
    Me.JS_FillterReady.Dock = System.Windows.Forms.DockStyle.Top
    Me.JS_FillterReady.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
    Me.JS_FillterReady.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
    Me.JS_FillterReady.IsFillter = False
    Me.JS_FillterReady.IsFindAuto = True
    Me.JS_FillterReady.IsHideZero = False
    Me.JS_FillterReady.IsMenu = False
    Me.JS_FillterReady.IsShow = False
    Me.JS_FillterReady.IsUsedID = True
    Me.JS_FillterReady.Location = New System.Drawing.Point(0, 0)
    Me.JS_FillterReady.LockedEdit = False
    Me.JS_FillterReady.MultiSelect = False
    Me.JS_FillterReady.Name = "JS_FillterReady"
    Me.JS_FillterReady.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
    Me.JS_FillterReady.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.JS_FillterReady.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
    Me.JS_FillterReady.ShowRowNumber = False
    Me.JS_FillterReady.Size = New System.Drawing.Size(978, 24)
    Me.JS_FillterReady.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.JS_FillterReady.TabIndex = 5
    '
    'SI_frmMasterPlanIVB
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(984, 561)
    Me.Controls.Add(Me.SuperTabControl1)
    Me.Controls.Add(Me.JS_Label1)
    Me.Controls.Add(Me.JS_ActionBar1)
    Me.KeyPreview = True
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "SI_frmMasterPlanIVB"
    Me.Text = "Kiểm tra tồn kho"
    CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SuperTabControl1.ResumeLayout(False)
    Me.SuperTabControlPanel2.ResumeLayout(False)
    Me.Panel2.ResumeLayout(False)
    CType(Me.dgvVirtual, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.JS_FillterVirtual, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SuperTabControlPanel1.ResumeLayout(False)
    Me.Panel1.ResumeLayout(False)
    CType(Me.dgvBal, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.JS_FillterBal, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SuperTabControlPanel3.ResumeLayout(False)
    Me.Panel3.ResumeLayout(False)
    CType(Me.dgvReady, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.JS_FillterReady, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents SuperTabControl1 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tab1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tab3 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tab2 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents dgvBal As Cyvotor.Libs.JS_GridX
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_FillterBal As Cyvotor.Libs.JS_Fillter
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents dgvVirtual As Cyvotor.Libs.JS_GridX
    Friend WithEvents JS_FillterVirtual As Cyvotor.Libs.JS_Fillter
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents dgvReady As Cyvotor.Libs.JS_GridX
    Friend WithEvents JS_FillterReady As Cyvotor.Libs.JS_Fillter
End Class
