Partial Class OM_frmProcessingCompared
    Inherits Cyvotor.Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OM_frmProcessingCompared))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.SuperTabControl3 = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvDetail = New Cyvotor.Libs.JS_GridX
        Me.SuperTabItem5 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.dgvM = New Cyvotor.Libs.JS_GridX
        Me.dgvF = New Cyvotor.Libs.JS_GridX
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem
        Me.btnPMID = New DevComponents.DotNetBar.ButtonItem
        Me.btnCalc = New DevComponents.DotNetBar.ButtonItem
        Me.btnTools = New DevComponents.DotNetBar.ButtonItem
        Me.btnIVB = New DevComponents.DotNetBar.ButtonItem
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuperTabControl2 = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.JS_Panel4 = New Cyvotor.Libs.JS_Panel
        Me.chkIsAllowLessZero = New Cyvotor.Libs.JS_CheckBox
        Me.cmbiPMApp = New Cyvotor.Libs.JS_ComboEx
        Me.cmbiPMStatus = New Cyvotor.Libs.JS_ComboEx
        Me.txtiPMAppName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label15 = New Cyvotor.Libs.JS_Label
        Me.txtiPMStatusName = New Cyvotor.Libs.JS_TextBox
        Me.cmbExecutorID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label16 = New Cyvotor.Libs.JS_Label
        Me.JS_Label17 = New Cyvotor.Libs.JS_Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.JS_Panel3 = New Cyvotor.Libs.JS_Panel
        Me.txtObjectName = New Cyvotor.Libs.JS_TextBox
        Me.cmbPMBranchID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label
        Me.txtPMMemoEG = New Cyvotor.Libs.JS_TextBox
        Me.cmbObjectID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label
        Me.txtPMMemoVN = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label
        Me.cldPMDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label13 = New Cyvotor.Libs.JS_Label
        Me.txtPMID = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label14 = New Cyvotor.Libs.JS_Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.JS_Panel2 = New Cyvotor.Libs.JS_Panel
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label
        Me.cldDate2 = New Cyvotor.Libs.JS_Date
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label
        Me.cldDate1 = New Cyvotor.Libs.JS_Date
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label
        Me.cmbiApp = New Cyvotor.Libs.JS_ComboEx
        Me.txtiAppName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label12 = New Cyvotor.Libs.JS_Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.txtInvNo = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label
        Me.txtMemoEG = New Cyvotor.Libs.JS_TextBox
        Me.txtMemoVN = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label
        Me.cldDocumentDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label
        Me.btnID = New Cyvotor.Libs.JS_Button
        Me.txtDocumentID = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.SuperTabItem4 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvList = New Cyvotor.Libs.JS_GridX
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem
        Me.lblMRowID = New DevComponents.DotNetBar.LabelItem
        Me.lblStampID = New DevComponents.DotNetBar.LabelItem
        Me.lblPMMrowID = New DevComponents.DotNetBar.LabelItem
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.SuperTabControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl3.SuspendLayout()
        Me.SuperTabControlPanel5.SuspendLayout()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.dgvM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SuperTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl2.SuspendLayout()
        Me.SuperTabControlPanel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.JS_Panel4.SuspendLayout()
        Me.JS_Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.JS_Panel2.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Location = New System.Drawing.Point(3, 696)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1016, 5)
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
        Me.SuperTabControl1.ItemPadding.Left = 3
        Me.SuperTabControl1.Location = New System.Drawing.Point(3, 3)
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.ReorderTabsEnabled = True
        Me.SuperTabControl1.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl1.SelectedTabIndex = 1
        Me.SuperTabControl1.Size = New System.Drawing.Size(1016, 693)
        Me.SuperTabControl1.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl1.TabIndex = 0
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2, Me.lblMRowID, Me.lblStampID, Me.lblPMMrowID})
        Me.SuperTabControl1.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.OfficeMobile2014
        Me.SuperTabControl1.Text = "SuperTabControl1"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.SuperTabControl3)
        Me.SuperTabControlPanel2.Controls.Add(Me.Label2)
        Me.SuperTabControlPanel2.Controls.Add(Me.SuperTabControl2)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(1016, 670)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        '
        'SuperTabControl3
        '
        '
        '
        '
        '
        '
        '
        Me.SuperTabControl3.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.SuperTabControl3.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl3.ControlBox.Name = ""
        Me.SuperTabControl3.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl3.ControlBox.MenuBox, Me.SuperTabControl3.ControlBox.CloseBox})
        Me.SuperTabControl3.Controls.Add(Me.SuperTabControlPanel3)
        Me.SuperTabControl3.Controls.Add(Me.SuperTabControlPanel5)
        Me.SuperTabControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControl3.ItemPadding.Left = 5
        Me.SuperTabControl3.Location = New System.Drawing.Point(0, 234)
        Me.SuperTabControl3.Name = "SuperTabControl3"
        Me.SuperTabControl3.ReorderTabsEnabled = True
        Me.SuperTabControl3.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl3.SelectedTabIndex = 0
        Me.SuperTabControl3.Size = New System.Drawing.Size(1016, 436)
        Me.SuperTabControl3.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl3.TabIndex = 2
        Me.SuperTabControl3.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem3, Me.SuperTabItem5, Me.btnPMID, Me.btnCalc, Me.btnTools})
        Me.SuperTabControl3.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.SuperTabControl3.Text = "SuperTabControl2"
        '
        'SuperTabControlPanel5
        '
        Me.SuperTabControlPanel5.Controls.Add(Me.dgvDetail)
        Me.SuperTabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel5.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel5.Name = "SuperTabControlPanel5"
        Me.SuperTabControlPanel5.Size = New System.Drawing.Size(1016, 436)
        Me.SuperTabControlPanel5.TabIndex = 0
        Me.SuperTabControlPanel5.TabItem = Me.SuperTabItem5
        '
        'dgvDetail
        '
        Me.dgvDetail.AllowUserToAddRows = False
        Me.dgvDetail.AllowUserToDeleteRows = False
        Me.dgvDetail.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Linen
        Me.dgvDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvDetail.AutoColumnsName = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvDetail.ControlAutoShow = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDetail.DefaultCellStyle = DataGridViewCellStyle5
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
        Me.dgvDetail.IsUsedID = True
        Me.dgvDetail.IsUseSearchBar = True
        Me.dgvDetail.IsUseSummaryBar = True
        Me.dgvDetail.Location = New System.Drawing.Point(0, 0)
        Me.dgvDetail.LockedEdit = True
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.RowHeadersWidth = 30
        Me.dgvDetail.ShowRowNumber = True
        Me.dgvDetail.Size = New System.Drawing.Size(1016, 436)
        Me.dgvDetail.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvDetail.SQLException = ""
        Me.dgvDetail.SQLNoRow = ""
        Me.dgvDetail.SQLOrder = ""
        Me.dgvDetail.SQLResult = ""
        Me.dgvDetail.SQLSelect = ""
        Me.dgvDetail.SQLWhere = ""
        Me.dgvDetail.TabIndex = 1
        '
        'SuperTabItem5
        '
        Me.SuperTabItem5.AttachedControl = Me.SuperTabControlPanel5
        Me.SuperTabItem5.GlobalItem = False
        Me.SuperTabItem5.Name = "SuperTabItem5"
        Me.SuperTabItem5.Text = "4.Điều chỉnh"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.TableLayoutPanel1)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(1016, 412)
        Me.SuperTabControlPanel3.TabIndex = 1
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem3
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.dgvM, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.dgvF, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1016, 412)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'dgvM
        '
        Me.dgvM.AllowUserToAddRows = False
        Me.dgvM.AllowUserToDeleteRows = False
        Me.dgvM.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Linen
        Me.dgvM.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvM.AutoColumnsName = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvM.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvM.ControlAutoShow = True
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvM.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgvM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvM.EnabledTop = True
        Me.dgvM.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvM.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvM.IsFindAuto = True
        Me.dgvM.IsHideZero = False
        Me.dgvM.IsMenu = True
        Me.dgvM.IsSearchBarEnable = True
        Me.dgvM.IsShow = False
        Me.dgvM.IsUseAdvMenu = False
        Me.dgvM.IsUsedID = True
        Me.dgvM.IsUseSearchBar = True
        Me.dgvM.IsUseSummaryBar = True
        Me.dgvM.Location = New System.Drawing.Point(3, 209)
        Me.dgvM.LockedEdit = False
        Me.dgvM.Name = "dgvM"
        Me.dgvM.RowHeadersWidth = 30
        Me.dgvM.ShowRowNumber = True
        Me.dgvM.Size = New System.Drawing.Size(1010, 200)
        Me.dgvM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvM.SQLException = ""
        Me.dgvM.SQLNoRow = ""
        Me.dgvM.SQLOrder = ""
        Me.dgvM.SQLResult = ""
        Me.dgvM.SQLSelect = ""
        Me.dgvM.SQLWhere = ""
        Me.dgvM.TabIndex = 1
        '
        'dgvF
        '
        Me.dgvF.AllowUserToAddRows = False
        Me.dgvF.AllowUserToDeleteRows = False
        Me.dgvF.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Linen
        Me.dgvF.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvF.AutoColumnsName = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvF.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvF.ControlAutoShow = True
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvF.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgvF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvF.EnabledTop = True
        Me.dgvF.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvF.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvF.IsFindAuto = True
        Me.dgvF.IsHideZero = False
        Me.dgvF.IsMenu = True
        Me.dgvF.IsSearchBarEnable = True
        Me.dgvF.IsShow = False
        Me.dgvF.IsUseAdvMenu = False
        Me.dgvF.IsUsedID = True
        Me.dgvF.IsUseSearchBar = True
        Me.dgvF.IsUseSummaryBar = True
        Me.dgvF.Location = New System.Drawing.Point(3, 3)
        Me.dgvF.LockedEdit = False
        Me.dgvF.Name = "dgvF"
        Me.dgvF.RowHeadersWidth = 30
        Me.dgvF.ShowRowNumber = True
        Me.dgvF.Size = New System.Drawing.Size(1010, 200)
        Me.dgvF.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvF.SQLException = ""
        Me.dgvF.SQLNoRow = ""
        Me.dgvF.SQLOrder = ""
        Me.dgvF.SQLResult = ""
        Me.dgvF.SQLSelect = ""
        Me.dgvF.SQLWhere = ""
        Me.dgvF.TabIndex = 0
        '
        'SuperTabItem3
        '
        Me.SuperTabItem3.AttachedControl = Me.SuperTabControlPanel3
        Me.SuperTabItem3.GlobalItem = False
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "3.Chi tiết"
        '
        'btnPMID
        '
        Me.btnPMID.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPMID.Image = Global.Cyvotor.OM.My.Resources.Resources.Tag
        Me.btnPMID.Name = "btnPMID"
        Me.btnPMID.Text = "<u>B.</u> Đọc LGC"
        '
        'btnCalc
        '
        Me.btnCalc.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnCalc.Name = "btnCalc"
        Me.btnCalc.Symbol = ChrW(&HF021)
        Me.btnCalc.SymbolSize = 12.0!
        Me.btnCalc.Text = "Tính lại"
        '
        'btnTools
        '
        Me.btnTools.AutoExpandOnClick = True
        Me.btnTools.BeginGroup = True
        Me.btnTools.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnTools.Image = Global.Cyvotor.OM.My.Resources.Resources.Tag
        Me.btnTools.Name = "btnTools"
        Me.btnTools.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnIVB})
        Me.btnTools.Text = "Tiện ích"
        '
        'btnIVB
        '
        Me.btnIVB.BeginGroup = True
        Me.btnIVB.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnIVB.Image = Global.Cyvotor.OM.My.Resources.Resources.Tag
        Me.btnIVB.Name = "btnIVB"
        Me.btnIVB.Text = "Kiểm tra tồn kho"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(0, 229)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1016, 5)
        Me.Label2.TabIndex = 1
        '
        'SuperTabControl2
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
        Me.SuperTabControl2.Controls.Add(Me.SuperTabControlPanel4)
        Me.SuperTabControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.SuperTabControl2.ItemPadding.Left = 5
        Me.SuperTabControl2.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControl2.Name = "SuperTabControl2"
        Me.SuperTabControl2.ReorderTabsEnabled = True
        Me.SuperTabControl2.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl2.SelectedTabIndex = 0
        Me.SuperTabControl2.Size = New System.Drawing.Size(1016, 229)
        Me.SuperTabControl2.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl2.TabIndex = 0
        Me.SuperTabControl2.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem4})
        Me.SuperTabControl2.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.SuperTabControl2.Text = "SuperTabControl3"
        '
        'SuperTabControlPanel4
        '
        Me.SuperTabControlPanel4.CanvasColor = System.Drawing.Color.SteelBlue
        Me.SuperTabControlPanel4.Controls.Add(Me.Panel2)
        Me.SuperTabControlPanel4.Controls.Add(Me.Label4)
        Me.SuperTabControlPanel4.Controls.Add(Me.Panel1)
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        Me.SuperTabControlPanel4.Padding = New System.Windows.Forms.Padding(5)
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(1016, 206)
        Me.SuperTabControlPanel4.TabIndex = 0
        Me.SuperTabControlPanel4.TabItem = Me.SuperTabItem4
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.JS_Panel4)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.JS_Panel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(5, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1006, 106)
        Me.Panel2.TabIndex = 5
        '
        'JS_Panel4
        '
        Me.JS_Panel4.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel4.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel4.Controls.Add(Me.chkIsAllowLessZero)
        Me.JS_Panel4.Controls.Add(Me.cmbiPMApp)
        Me.JS_Panel4.Controls.Add(Me.cmbiPMStatus)
        Me.JS_Panel4.Controls.Add(Me.txtiPMAppName)
        Me.JS_Panel4.Controls.Add(Me.JS_Label15)
        Me.JS_Panel4.Controls.Add(Me.txtiPMStatusName)
        Me.JS_Panel4.Controls.Add(Me.cmbExecutorID)
        Me.JS_Panel4.Controls.Add(Me.JS_Label16)
        Me.JS_Panel4.Controls.Add(Me.JS_Label17)
        Me.JS_Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.JS_Panel4.Location = New System.Drawing.Point(727, 0)
        Me.JS_Panel4.Name = "JS_Panel4"
        Me.JS_Panel4.Size = New System.Drawing.Size(279, 106)
        Me.JS_Panel4.TabIndex = 2
        Me.JS_Panel4.Value = 0
        '
        'chkIsAllowLessZero
        '
        Me.chkIsAllowLessZero.AutoSize = True
        Me.chkIsAllowLessZero.Enabled = False
        Me.chkIsAllowLessZero.Location = New System.Drawing.Point(12, 77)
        Me.chkIsAllowLessZero.LockedEdit = False
        Me.chkIsAllowLessZero.Name = "chkIsAllowLessZero"
        Me.chkIsAllowLessZero.Size = New System.Drawing.Size(193, 18)
        Me.chkIsAllowLessZero.TabIndex = 8
        Me.chkIsAllowLessZero.TabStop = False
        Me.chkIsAllowLessZero.Text = "Cho phép được nợ nguyên vật liệu"
        Me.chkIsAllowLessZero.UseVisualStyleBackColor = True
        '
        'cmbiPMApp
        '
        Me.cmbiPMApp.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbiPMApp.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiPMApp.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbiPMApp.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiPMApp.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiPMApp.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiPMApp.Border.Class = "TextBoxBorder"
        Me.cmbiPMApp.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbiPMApp.Cached = Nothing
        Me.cmbiPMApp.CacheID = Nothing
        Me.cmbiPMApp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbiPMApp.ColumnHeadersVisible = True
        Me.cmbiPMApp.ColumnShow = CType(2, Byte)
        Me.cmbiPMApp.Enabled = False
        Me.cmbiPMApp.FillterVisible = False
        Me.cmbiPMApp.FocusHighlightEnabled = True
        Me.cmbiPMApp.iAllow = CType(0, Byte)
        Me.cmbiPMApp.iOption = CType(0, Byte)
        Me.cmbiPMApp.IsASCII = True
        Me.cmbiPMApp.IsEmbed = False
        Me.cmbiPMApp.IsUseSP = False
        Me.cmbiPMApp.Location = New System.Drawing.Point(102, 32)
        Me.cmbiPMApp.LockedEdit = False
        Me.cmbiPMApp.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbiPMApp.Name = "cmbiPMApp"
        Me.cmbiPMApp.PreventEnterBeep = True
        Me.cmbiPMApp.RowHeadersVisible = True
        Me.cmbiPMApp.SelectedIndex = -1
        Me.cmbiPMApp.SelectedValue = ""
        Me.cmbiPMApp.Size = New System.Drawing.Size(50, 20)
        Me.cmbiPMApp.SQLSearchID = Nothing
        Me.cmbiPMApp.SQLTableName = ""
        Me.cmbiPMApp.SQLValueMember = Nothing
        Me.cmbiPMApp.TabIndex = 4
        '
        'cmbiPMStatus
        '
        Me.cmbiPMStatus.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbiPMStatus.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiPMStatus.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbiPMStatus.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiPMStatus.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiPMStatus.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiPMStatus.Border.Class = "TextBoxBorder"
        Me.cmbiPMStatus.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbiPMStatus.Cached = Nothing
        Me.cmbiPMStatus.CacheID = Nothing
        Me.cmbiPMStatus.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbiPMStatus.ColumnHeadersVisible = True
        Me.cmbiPMStatus.ColumnShow = CType(2, Byte)
        Me.cmbiPMStatus.Enabled = False
        Me.cmbiPMStatus.FillterVisible = False
        Me.cmbiPMStatus.FocusHighlightEnabled = True
        Me.cmbiPMStatus.iAllow = CType(0, Byte)
        Me.cmbiPMStatus.iOption = CType(0, Byte)
        Me.cmbiPMStatus.IsASCII = True
        Me.cmbiPMStatus.IsEmbed = False
        Me.cmbiPMStatus.IsUseSP = False
        Me.cmbiPMStatus.Location = New System.Drawing.Point(102, 10)
        Me.cmbiPMStatus.LockedEdit = False
        Me.cmbiPMStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbiPMStatus.Name = "cmbiPMStatus"
        Me.cmbiPMStatus.PreventEnterBeep = True
        Me.cmbiPMStatus.RowHeadersVisible = True
        Me.cmbiPMStatus.SelectedIndex = -1
        Me.cmbiPMStatus.SelectedValue = ""
        Me.cmbiPMStatus.Size = New System.Drawing.Size(50, 20)
        Me.cmbiPMStatus.SQLSearchID = Nothing
        Me.cmbiPMStatus.SQLTableName = ""
        Me.cmbiPMStatus.SQLValueMember = Nothing
        Me.cmbiPMStatus.TabIndex = 1
        '
        'txtiPMAppName
        '
        Me.txtiPMAppName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtiPMAppName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiPMAppName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtiPMAppName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiPMAppName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiPMAppName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiPMAppName.Border.Class = "TextBoxBorder"
        Me.txtiPMAppName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtiPMAppName.Enabled = False
        Me.txtiPMAppName.FocusHighlightEnabled = True
        Me.txtiPMAppName.IsASCII = False
        Me.txtiPMAppName.Location = New System.Drawing.Point(155, 32)
        Me.txtiPMAppName.LockedEdit = False
        Me.txtiPMAppName.Name = "txtiPMAppName"
        Me.txtiPMAppName.PreventEnterBeep = True
        Me.txtiPMAppName.Size = New System.Drawing.Size(112, 20)
        Me.txtiPMAppName.TabIndex = 5
        '
        'JS_Label15
        '
        Me.JS_Label15.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.ForeColor = System.Drawing.Color.White
        Me.JS_Label15.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label15.GradientRightToLeft = False
        Me.JS_Label15.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label15.Name = "JS_Label15"
        Me.JS_Label15.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label15.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.TabIndex = 3
        Me.JS_Label15.Text = "TT Xét duyệt:"
        Me.JS_Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label15.UseGradient = False
        '
        'txtiPMStatusName
        '
        Me.txtiPMStatusName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtiPMStatusName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiPMStatusName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtiPMStatusName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiPMStatusName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiPMStatusName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiPMStatusName.Border.Class = "TextBoxBorder"
        Me.txtiPMStatusName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtiPMStatusName.Enabled = False
        Me.txtiPMStatusName.FocusHighlightEnabled = True
        Me.txtiPMStatusName.IsASCII = False
        Me.txtiPMStatusName.Location = New System.Drawing.Point(155, 10)
        Me.txtiPMStatusName.LockedEdit = False
        Me.txtiPMStatusName.Name = "txtiPMStatusName"
        Me.txtiPMStatusName.PreventEnterBeep = True
        Me.txtiPMStatusName.Size = New System.Drawing.Size(112, 20)
        Me.txtiPMStatusName.TabIndex = 2
        '
        'cmbExecutorID
        '
        Me.cmbExecutorID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbExecutorID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbExecutorID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbExecutorID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbExecutorID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbExecutorID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbExecutorID.Border.Class = "TextBoxBorder"
        Me.cmbExecutorID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbExecutorID.Cached = Nothing
        Me.cmbExecutorID.CacheID = Nothing
        Me.cmbExecutorID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbExecutorID.ColumnHeadersVisible = True
        Me.cmbExecutorID.ColumnShow = CType(2, Byte)
        Me.cmbExecutorID.Enabled = False
        Me.cmbExecutorID.FillterVisible = False
        Me.cmbExecutorID.FocusHighlightEnabled = True
        Me.cmbExecutorID.iAllow = CType(0, Byte)
        Me.cmbExecutorID.iOption = CType(0, Byte)
        Me.cmbExecutorID.IsASCII = True
        Me.cmbExecutorID.IsEmbed = False
        Me.cmbExecutorID.IsUseSP = False
        Me.cmbExecutorID.Location = New System.Drawing.Point(155, 54)
        Me.cmbExecutorID.LockedEdit = False
        Me.cmbExecutorID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbExecutorID.Name = "cmbExecutorID"
        Me.cmbExecutorID.PreventEnterBeep = True
        Me.cmbExecutorID.RowHeadersVisible = True
        Me.cmbExecutorID.SelectedIndex = -1
        Me.cmbExecutorID.SelectedValue = ""
        Me.cmbExecutorID.Size = New System.Drawing.Size(112, 20)
        Me.cmbExecutorID.SQLSearchID = Nothing
        Me.cmbExecutorID.SQLTableName = ""
        Me.cmbExecutorID.SQLValueMember = Nothing
        Me.cmbExecutorID.TabIndex = 7
        '
        'JS_Label16
        '
        Me.JS_Label16.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.ForeColor = System.Drawing.Color.White
        Me.JS_Label16.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label16.GradientRightToLeft = False
        Me.JS_Label16.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label16.Name = "JS_Label16"
        Me.JS_Label16.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label16.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.TabIndex = 0
        Me.JS_Label16.Text = "Tình trạng LGC:"
        Me.JS_Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label16.UseGradient = False
        '
        'JS_Label17
        '
        Me.JS_Label17.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.ForeColor = System.Drawing.Color.White
        Me.JS_Label17.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label17.GradientRightToLeft = False
        Me.JS_Label17.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label17.Name = "JS_Label17"
        Me.JS_Label17.Size = New System.Drawing.Size(140, 20)
        Me.JS_Label17.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.TabIndex = 6
        Me.JS_Label17.Text = "Nhân viên triển khai:"
        Me.JS_Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label17.UseGradient = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label5.Location = New System.Drawing.Point(722, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(5, 106)
        Me.Label5.TabIndex = 1
        '
        'JS_Panel3
        '
        Me.JS_Panel3.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel3.Controls.Add(Me.txtObjectName)
        Me.JS_Panel3.Controls.Add(Me.cmbPMBranchID)
        Me.JS_Panel3.Controls.Add(Me.JS_Label9)
        Me.JS_Panel3.Controls.Add(Me.txtPMMemoEG)
        Me.JS_Panel3.Controls.Add(Me.cmbObjectID)
        Me.JS_Panel3.Controls.Add(Me.JS_Label10)
        Me.JS_Panel3.Controls.Add(Me.txtPMMemoVN)
        Me.JS_Panel3.Controls.Add(Me.JS_Label11)
        Me.JS_Panel3.Controls.Add(Me.cldPMDate)
        Me.JS_Panel3.Controls.Add(Me.JS_Label13)
        Me.JS_Panel3.Controls.Add(Me.txtPMID)
        Me.JS_Panel3.Controls.Add(Me.JS_Label14)
        Me.JS_Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.JS_Panel3.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel3.Name = "JS_Panel3"
        Me.JS_Panel3.Size = New System.Drawing.Size(722, 106)
        Me.JS_Panel3.TabIndex = 0
        Me.JS_Panel3.Value = 0
        '
        'txtObjectName
        '
        Me.txtObjectName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObjectName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtObjectName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtObjectName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtObjectName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtObjectName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtObjectName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtObjectName.Border.Class = "TextBoxBorder"
        Me.txtObjectName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtObjectName.Enabled = False
        Me.txtObjectName.FocusHighlightEnabled = True
        Me.txtObjectName.IsASCII = False
        Me.txtObjectName.Location = New System.Drawing.Point(243, 32)
        Me.txtObjectName.LockedEdit = False
        Me.txtObjectName.Name = "txtObjectName"
        Me.txtObjectName.PreventEnterBeep = True
        Me.txtObjectName.Size = New System.Drawing.Size(466, 20)
        Me.txtObjectName.TabIndex = 8
        '
        'cmbPMBranchID
        '
        Me.cmbPMBranchID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbPMBranchID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPMBranchID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbPMBranchID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPMBranchID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPMBranchID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPMBranchID.Border.Class = "TextBoxBorder"
        Me.cmbPMBranchID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbPMBranchID.Cached = Nothing
        Me.cmbPMBranchID.CacheID = Nothing
        Me.cmbPMBranchID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbPMBranchID.ColumnHeadersVisible = True
        Me.cmbPMBranchID.ColumnShow = CType(2, Byte)
        Me.cmbPMBranchID.Enabled = False
        Me.cmbPMBranchID.FillterVisible = False
        Me.cmbPMBranchID.FocusHighlightEnabled = True
        Me.cmbPMBranchID.iAllow = CType(0, Byte)
        Me.cmbPMBranchID.iOption = CType(0, Byte)
        Me.cmbPMBranchID.IsASCII = True
        Me.cmbPMBranchID.IsEmbed = False
        Me.cmbPMBranchID.IsUseSP = False
        Me.cmbPMBranchID.Location = New System.Drawing.Point(475, 10)
        Me.cmbPMBranchID.LockedEdit = False
        Me.cmbPMBranchID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPMBranchID.Name = "cmbPMBranchID"
        Me.cmbPMBranchID.PreventEnterBeep = True
        Me.cmbPMBranchID.RowHeadersVisible = True
        Me.cmbPMBranchID.SelectedIndex = -1
        Me.cmbPMBranchID.SelectedValue = ""
        Me.cmbPMBranchID.Size = New System.Drawing.Size(60, 20)
        Me.cmbPMBranchID.SQLSearchID = Nothing
        Me.cmbPMBranchID.SQLTableName = ""
        Me.cmbPMBranchID.SQLValueMember = Nothing
        Me.cmbPMBranchID.TabIndex = 5
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label9.GradientRightToLeft = False
        Me.JS_Label9.Location = New System.Drawing.Point(403, 10)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 4
        Me.JS_Label9.Text = "Chi nhánh:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label9.UseGradient = False
        '
        'txtPMMemoEG
        '
        Me.txtPMMemoEG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPMMemoEG.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtPMMemoEG.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPMMemoEG.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtPMMemoEG.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPMMemoEG.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPMMemoEG.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPMMemoEG.Border.Class = "TextBoxBorder"
        Me.txtPMMemoEG.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPMMemoEG.Enabled = False
        Me.txtPMMemoEG.FocusHighlightEnabled = True
        Me.txtPMMemoEG.IsASCII = False
        Me.txtPMMemoEG.Location = New System.Drawing.Point(115, 76)
        Me.txtPMMemoEG.LockedEdit = False
        Me.txtPMMemoEG.MaxLength = 250
        Me.txtPMMemoEG.Name = "txtPMMemoEG"
        Me.txtPMMemoEG.PreventEnterBeep = True
        Me.txtPMMemoEG.Size = New System.Drawing.Size(594, 20)
        Me.txtPMMemoEG.TabIndex = 11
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
        Me.cmbObjectID.Enabled = False
        Me.cmbObjectID.FillterVisible = False
        Me.cmbObjectID.FocusHighlightEnabled = True
        Me.cmbObjectID.iAllow = CType(0, Byte)
        Me.cmbObjectID.iOption = CType(0, Byte)
        Me.cmbObjectID.IsASCII = True
        Me.cmbObjectID.IsEmbed = False
        Me.cmbObjectID.IsUseSP = False
        Me.cmbObjectID.Location = New System.Drawing.Point(115, 32)
        Me.cmbObjectID.LockedEdit = False
        Me.cmbObjectID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbObjectID.Name = "cmbObjectID"
        Me.cmbObjectID.PreventEnterBeep = True
        Me.cmbObjectID.RowHeadersVisible = True
        Me.cmbObjectID.SelectedIndex = -1
        Me.cmbObjectID.SelectedValue = ""
        Me.cmbObjectID.Size = New System.Drawing.Size(120, 20)
        Me.cmbObjectID.SQLSearchID = Nothing
        Me.cmbObjectID.SQLTableName = ""
        Me.cmbObjectID.SQLValueMember = Nothing
        Me.cmbObjectID.TabIndex = 7
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label10.GradientRightToLeft = False
        Me.JS_Label10.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label10.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.TabIndex = 6
        Me.JS_Label10.Text = "Đối tượng G.Công:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
        '
        'txtPMMemoVN
        '
        Me.txtPMMemoVN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPMMemoVN.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtPMMemoVN.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPMMemoVN.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtPMMemoVN.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPMMemoVN.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPMMemoVN.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPMMemoVN.Border.Class = "TextBoxBorder"
        Me.txtPMMemoVN.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPMMemoVN.Enabled = False
        Me.txtPMMemoVN.FocusHighlightEnabled = True
        Me.txtPMMemoVN.IsASCII = False
        Me.txtPMMemoVN.Location = New System.Drawing.Point(115, 54)
        Me.txtPMMemoVN.LockedEdit = False
        Me.txtPMMemoVN.MaxLength = 250
        Me.txtPMMemoVN.Name = "txtPMMemoVN"
        Me.txtPMMemoVN.PreventEnterBeep = True
        Me.txtPMMemoVN.Size = New System.Drawing.Size(594, 20)
        Me.txtPMMemoVN.TabIndex = 10
        '
        'JS_Label11
        '
        Me.JS_Label11.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label11.GradientRightToLeft = False
        Me.JS_Label11.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label11.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.TabIndex = 9
        Me.JS_Label11.Text = "Diễn giải:"
        Me.JS_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label11.UseGradient = False
        '
        'cldPMDate
        '
        '
        '
        '
        Me.cldPMDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldPMDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldPMDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldPMDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldPMDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldPMDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldPMDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldPMDate.Enabled = False
        Me.cldPMDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldPMDate.FocusHighlightEnabled = True
        Me.cldPMDate.Format = "Short"
        Me.cldPMDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldPMDate.Location = New System.Drawing.Point(315, 10)
        Me.cldPMDate.LockedEdit = False
        Me.cldPMDate.Mask = "00/00/0000"
        Me.cldPMDate.Name = "cldPMDate"
        Me.cldPMDate.Size = New System.Drawing.Size(80, 20)
        Me.cldPMDate.TabIndex = 3
        Me.cldPMDate.Text = "18072013"
        Me.cldPMDate.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        '
        'JS_Label13
        '
        Me.JS_Label13.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.ForeColor = System.Drawing.Color.White
        Me.JS_Label13.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label13.GradientRightToLeft = False
        Me.JS_Label13.Location = New System.Drawing.Point(243, 10)
        Me.JS_Label13.Name = "JS_Label13"
        Me.JS_Label13.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label13.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.TabIndex = 2
        Me.JS_Label13.Text = "Ngày lập:"
        Me.JS_Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label13.UseGradient = False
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
        Me.txtPMID.Enabled = False
        Me.txtPMID.FocusHighlightEnabled = True
        Me.txtPMID.IsASCII = True
        Me.txtPMID.Location = New System.Drawing.Point(115, 10)
        Me.txtPMID.LockedEdit = False
        Me.txtPMID.MaxLength = 15
        Me.txtPMID.Name = "txtPMID"
        Me.txtPMID.PreventEnterBeep = True
        Me.txtPMID.Size = New System.Drawing.Size(120, 20)
        Me.txtPMID.TabIndex = 1
        '
        'JS_Label14
        '
        Me.JS_Label14.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.ForeColor = System.Drawing.Color.White
        Me.JS_Label14.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label14.GradientRightToLeft = False
        Me.JS_Label14.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label14.Name = "JS_Label14"
        Me.JS_Label14.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label14.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.TabIndex = 0
        Me.JS_Label14.Text = "Lệnh gia công:"
        Me.JS_Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label14.UseGradient = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label4.Location = New System.Drawing.Point(5, 111)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1006, 5)
        Me.Label4.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Panel1.Controls.Add(Me.JS_Panel2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.JS_Panel1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(5, 116)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1006, 85)
        Me.Panel1.TabIndex = 3
        '
        'JS_Panel2
        '
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.JS_Label8)
        Me.JS_Panel2.Controls.Add(Me.cldDate2)
        Me.JS_Panel2.Controls.Add(Me.JS_Label7)
        Me.JS_Panel2.Controls.Add(Me.cldDate1)
        Me.JS_Panel2.Controls.Add(Me.JS_Label5)
        Me.JS_Panel2.Controls.Add(Me.cmbiApp)
        Me.JS_Panel2.Controls.Add(Me.txtiAppName)
        Me.JS_Panel2.Controls.Add(Me.JS_Label12)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.JS_Panel2.Location = New System.Drawing.Point(727, 0)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(279, 85)
        Me.JS_Panel2.TabIndex = 2
        Me.JS_Panel2.Value = 0
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(102, 54)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(83, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 6
        Me.JS_Label8.Text = "Đến ngày:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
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
        Me.cldDate2.Format = "Short"
        Me.cldDate2.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldDate2.Location = New System.Drawing.Point(187, 54)
        Me.cldDate2.LockedEdit = True
        Me.cldDate2.Mask = "00/00/0000"
        Me.cldDate2.Name = "cldDate2"
        Me.cldDate2.Size = New System.Drawing.Size(80, 20)
        Me.cldDate2.TabIndex = 7
        Me.cldDate2.Text = "18072013"
        Me.cldDate2.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(102, 32)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(83, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 4
        Me.JS_Label7.Text = "Từ ngày:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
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
        Me.cldDate1.Format = "Short"
        Me.cldDate1.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldDate1.Location = New System.Drawing.Point(187, 32)
        Me.cldDate1.LockedEdit = True
        Me.cldDate1.Mask = "00/00/0000"
        Me.cldDate1.Name = "cldDate1"
        Me.cldDate1.Size = New System.Drawing.Size(80, 20)
        Me.cldDate1.TabIndex = 5
        Me.cldDate1.Text = "18072013"
        Me.cldDate1.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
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
        Me.JS_Label5.Size = New System.Drawing.Size(87, 42)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 3
        Me.JS_Label5.Text = "Khoảng thời gian đối chiếu:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'cmbiApp
        '
        Me.cmbiApp.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbiApp.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiApp.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbiApp.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiApp.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiApp.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiApp.Border.Class = "TextBoxBorder"
        Me.cmbiApp.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbiApp.Cached = Nothing
        Me.cmbiApp.CacheID = Nothing
        Me.cmbiApp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbiApp.ColumnHeadersVisible = True
        Me.cmbiApp.ColumnShow = CType(2, Byte)
        Me.cmbiApp.Enabled = False
        Me.cmbiApp.FillterVisible = False
        Me.cmbiApp.FocusHighlightEnabled = True
        Me.cmbiApp.iAllow = CType(0, Byte)
        Me.cmbiApp.iOption = CType(0, Byte)
        Me.cmbiApp.IsASCII = True
        Me.cmbiApp.IsEmbed = False
        Me.cmbiApp.IsUseSP = False
        Me.cmbiApp.Location = New System.Drawing.Point(102, 10)
        Me.cmbiApp.LockedEdit = False
        Me.cmbiApp.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbiApp.Name = "cmbiApp"
        Me.cmbiApp.PreventEnterBeep = True
        Me.cmbiApp.RowHeadersVisible = True
        Me.cmbiApp.SelectedIndex = -1
        Me.cmbiApp.SelectedValue = ""
        Me.cmbiApp.Size = New System.Drawing.Size(50, 20)
        Me.cmbiApp.SQLSearchID = Nothing
        Me.cmbiApp.SQLTableName = ""
        Me.cmbiApp.SQLValueMember = Nothing
        Me.cmbiApp.TabIndex = 1
        '
        'txtiAppName
        '
        Me.txtiAppName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtiAppName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiAppName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtiAppName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiAppName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiAppName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiAppName.Border.Class = "TextBoxBorder"
        Me.txtiAppName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtiAppName.Enabled = False
        Me.txtiAppName.FocusHighlightEnabled = True
        Me.txtiAppName.IsASCII = False
        Me.txtiAppName.Location = New System.Drawing.Point(155, 10)
        Me.txtiAppName.LockedEdit = False
        Me.txtiAppName.Name = "txtiAppName"
        Me.txtiAppName.PreventEnterBeep = True
        Me.txtiAppName.Size = New System.Drawing.Size(112, 20)
        Me.txtiAppName.TabIndex = 2
        '
        'JS_Label12
        '
        Me.JS_Label12.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.ForeColor = System.Drawing.Color.White
        Me.JS_Label12.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label12.GradientRightToLeft = False
        Me.JS_Label12.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label12.Name = "JS_Label12"
        Me.JS_Label12.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label12.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.TabIndex = 0
        Me.JS_Label12.Text = "TT Xét duyệt:"
        Me.JS_Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label12.UseGradient = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(722, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(5, 85)
        Me.Label3.TabIndex = 1
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.txtInvNo)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.txtMemoEG)
        Me.JS_Panel1.Controls.Add(Me.txtMemoVN)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.cldDocumentDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.btnID)
        Me.JS_Panel1.Controls.Add(Me.txtDocumentID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(722, 85)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'txtInvNo
        '
        Me.txtInvNo.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtInvNo.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvNo.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvNo.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvNo.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvNo.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvNo.Border.Class = "TextBoxBorder"
        Me.txtInvNo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInvNo.FocusHighlightEnabled = True
        Me.txtInvNo.IsASCII = False
        Me.txtInvNo.Location = New System.Drawing.Point(629, 10)
        Me.txtInvNo.LockedEdit = True
        Me.txtInvNo.MaxLength = 7
        Me.txtInvNo.Name = "txtInvNo"
        Me.txtInvNo.PreventEnterBeep = True
        Me.txtInvNo.Size = New System.Drawing.Size(80, 20)
        Me.txtInvNo.TabIndex = 11
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(573, 10)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(54, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 10
        Me.JS_Label4.Text = "Số HĐ:"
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
        Me.cmbBranchID.Location = New System.Drawing.Point(475, 10)
        Me.cmbBranchID.LockedEdit = True
        Me.cmbBranchID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbBranchID.Name = "cmbBranchID"
        Me.cmbBranchID.PreventEnterBeep = True
        Me.cmbBranchID.RowHeadersVisible = True
        Me.cmbBranchID.SelectedIndex = -1
        Me.cmbBranchID.SelectedValue = ""
        Me.cmbBranchID.Size = New System.Drawing.Size(60, 20)
        Me.cmbBranchID.SQLSearchID = Nothing
        Me.cmbBranchID.SQLTableName = ""
        Me.cmbBranchID.SQLValueMember = Nothing
        Me.cmbBranchID.TabIndex = 6
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(403, 10)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 5
        Me.JS_Label6.Text = "Chi nhánh:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'txtMemoEG
        '
        Me.txtMemoEG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMemoEG.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtMemoEG.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoEG.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMemoEG.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoEG.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoEG.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoEG.Border.Class = "TextBoxBorder"
        Me.txtMemoEG.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMemoEG.FocusHighlightEnabled = True
        Me.txtMemoEG.IsASCII = False
        Me.txtMemoEG.Location = New System.Drawing.Point(115, 54)
        Me.txtMemoEG.LockedEdit = True
        Me.txtMemoEG.MaxLength = 250
        Me.txtMemoEG.Name = "txtMemoEG"
        Me.txtMemoEG.PreventEnterBeep = True
        Me.txtMemoEG.Size = New System.Drawing.Size(594, 20)
        Me.txtMemoEG.TabIndex = 9
        '
        'txtMemoVN
        '
        Me.txtMemoVN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMemoVN.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtMemoVN.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMemoVN.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.Class = "TextBoxBorder"
        Me.txtMemoVN.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMemoVN.FocusHighlightEnabled = True
        Me.txtMemoVN.IsASCII = False
        Me.txtMemoVN.Location = New System.Drawing.Point(115, 32)
        Me.txtMemoVN.LockedEdit = True
        Me.txtMemoVN.MaxLength = 250
        Me.txtMemoVN.Name = "txtMemoVN"
        Me.txtMemoVN.PreventEnterBeep = True
        Me.txtMemoVN.Size = New System.Drawing.Size(594, 20)
        Me.txtMemoVN.TabIndex = 8
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 7
        Me.JS_Label3.Text = "Diễn giải:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'cldDocumentDate
        '
        '
        '
        '
        Me.cldDocumentDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDocumentDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDocumentDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldDocumentDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldDocumentDate.FocusHighlightEnabled = True
        Me.cldDocumentDate.Format = "Short"
        Me.cldDocumentDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldDocumentDate.Location = New System.Drawing.Point(315, 10)
        Me.cldDocumentDate.LockedEdit = True
        Me.cldDocumentDate.Mask = "00/00/0000"
        Me.cldDocumentDate.Name = "cldDocumentDate"
        Me.cldDocumentDate.Size = New System.Drawing.Size(80, 20)
        Me.cldDocumentDate.TabIndex = 4
        Me.cldDocumentDate.Text = "18072013"
        Me.cldDocumentDate.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(243, 10)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 3
        Me.JS_Label2.Text = "Ngày lập:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'btnID
        '
        Me.btnID.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnID.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btnID.Location = New System.Drawing.Point(217, 12)
        Me.btnID.LockedEdit = False
        Me.btnID.Name = "btnID"
        Me.btnID.Size = New System.Drawing.Size(16, 16)
        Me.btnID.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnID.TabIndex = 2
        Me.btnID.TabStop = False
        Me.btnID.Tag2 = Nothing
        Me.btnID.Text = "..."
        Me.btnID.Tooltip = "Tạo số chứng từ mới hoặc đổi số chứng từ"
        '
        'txtDocumentID
        '
        Me.txtDocumentID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtDocumentID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDocumentID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.Class = "TextBoxBorder"
        Me.txtDocumentID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDocumentID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDocumentID.FocusHighlightEnabled = True
        Me.txtDocumentID.IsASCII = True
        Me.txtDocumentID.Location = New System.Drawing.Point(115, 10)
        Me.txtDocumentID.LockedEdit = True
        Me.txtDocumentID.MaxLength = 15
        Me.txtDocumentID.Name = "txtDocumentID"
        Me.txtDocumentID.PreventEnterBeep = True
        Me.txtDocumentID.Size = New System.Drawing.Size(120, 20)
        Me.txtDocumentID.TabIndex = 1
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
        Me.JS_Label1.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Số biên bản Đ.C:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'SuperTabItem4
        '
        Me.SuperTabItem4.AttachedControl = Me.SuperTabControlPanel4
        Me.SuperTabItem4.GlobalItem = False
        Me.SuperTabItem4.Name = "SuperTabItem4"
        Me.SuperTabItem4.Text = "Thông tin chung"
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "2.Đối chiếu"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.dgvList)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(1016, 670)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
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
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle11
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
        Me.dgvList.Size = New System.Drawing.Size(1016, 670)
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
        Me.lblMRowID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblMRowID.Name = "lblMRowID"
        Me.lblMRowID.Stretch = True
        Me.lblMRowID.Width = 10
        '
        'lblStampID
        '
        Me.lblStampID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblStampID.Name = "lblStampID"
        Me.lblStampID.Stretch = True
        Me.lblStampID.Width = 10
        '
        'lblPMMrowID
        '
        Me.lblPMMrowID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblPMMrowID.Name = "lblPMMrowID"
        Me.lblPMMrowID.Stretch = True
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
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 701)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = True
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(1016, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 2
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'OM_frmProcessingCompared
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1022, 730)
        Me.Controls.Add(Me.SuperTabControl1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "OM_frmProcessingCompared"
        Me.Text = "Thanh lý/Đối chiếu"
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.SuperTabControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl3.ResumeLayout(False)
        Me.SuperTabControlPanel5.ResumeLayout(False)
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel3.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.dgvM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SuperTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl2.ResumeLayout(False)
        Me.SuperTabControlPanel4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.JS_Panel4.ResumeLayout(False)
        Me.JS_Panel4.PerformLayout()
        Me.JS_Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.JS_Panel2.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
