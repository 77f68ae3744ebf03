Partial Class PM_frmProductionNorm
    Inherits Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PM_frmProductionNorm))
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.sptList = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.sptM = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvMaterial = New Cyvotor.Libs.JS_GridX
        Me.tabM = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.JS_GridBar1 = New Cyvotor.Libs.JS_GridBar
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dgvCost = New Cyvotor.Libs.JS_GridX
        Me.tabC = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel8 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.txtRemarks = New Cyvotor.Libs.JS_TextBox
        Me.tabRemarks = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel6 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvScrap = New Cyvotor.Libs.JS_GridX
        Me.tabS = New DevComponents.DotNetBar.SuperTabItem
        Me.btnUp = New DevComponents.DotNetBar.ButtonItem
        Me.btnDown = New DevComponents.DotNetBar.ButtonItem
        Me.btnTools = New DevComponents.DotNetBar.ButtonItem
        Me.btnCFI = New DevComponents.DotNetBar.ButtonItem
        Me.btnStage = New DevComponents.DotNetBar.ButtonItem
        Me.Label3 = New System.Windows.Forms.Label
        Me.sptDetail = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.nudFactor2 = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label
        Me.nudFactor1 = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label
        Me.txtVolUMID = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label
        Me.nudScrapPer = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label
        Me.txtInvUMID = New Cyvotor.Libs.JS_TextBox
        Me.txtiAppName = New Cyvotor.Libs.JS_TextBox
        Me.btniApp = New Cyvotor.Libs.JS_Button
        Me.btnAR1 = New DevComponents.DotNetBar.ButtonItem
        Me.btnAR2 = New DevComponents.DotNetBar.ButtonItem
        Me.cmbiApp = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label
        Me.txtMemoEG = New Cyvotor.Libs.JS_TextBox
        Me.txtMemoVN = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label
        Me.txtFItemName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label
        Me.nudFItemSize = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label
        Me.cmbFColorID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label
        Me.txtFItemID = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.tabF1 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel7 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.JS_Panel2 = New Cyvotor.Libs.JS_Panel
        Me.chkIsFGood = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsSize = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsColor = New Cyvotor.Libs.JS_CheckBox
        Me.tabF2 = New DevComponents.DotNetBar.SuperTabItem
        Me.btnCopy = New DevComponents.DotNetBar.ButtonItem
        Me.btnCopyCS = New DevComponents.DotNetBar.ButtonItem
        Me.btnCopySize = New DevComponents.DotNetBar.ButtonItem
        Me.btnCopyColor = New DevComponents.DotNetBar.ButtonItem
        Me.lblStageID = New DevComponents.DotNetBar.LabelItem
        Me.Label2 = New System.Windows.Forms.Label
        Me.ExpandablePanel1 = New DevComponents.DotNetBar.ExpandablePanel
        Me.tvPN = New DevComponents.AdvTree.AdvTree
        Me.NodeConnector1 = New DevComponents.AdvTree.NodeConnector
        Me.stlParent = New DevComponents.DotNetBar.ElementStyle
        Me.stlChild = New DevComponents.DotNetBar.ElementStyle
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvList = New Cyvotor.Libs.JS_GridX
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem
        Me.lblMRowID = New DevComponents.DotNetBar.LabelItem
        Me.lblStampID = New DevComponents.DotNetBar.LabelItem
        Me.txtMRowID = New DevComponents.DotNetBar.LabelItem
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.sptList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptList.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.sptM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptM.SuspendLayout()
        Me.SuperTabControlPanel4.SuspendLayout()
        CType(Me.dgvMaterial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvCost, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel8.SuspendLayout()
        Me.SuperTabControlPanel6.SuspendLayout()
        CType(Me.dgvScrap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sptDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptDetail.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudFactor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFactor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudScrapPer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFItemSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel7.SuspendLayout()
        Me.JS_Panel2.SuspendLayout()
        Me.ExpandablePanel1.SuspendLayout()
        CType(Me.tvPN, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 633)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = True
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(1344, 26)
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
        Me.Label1.Location = New System.Drawing.Point(3, 628)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1344, 5)
        Me.Label1.TabIndex = 1
        '
        'sptList
        '
        '
        '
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
        Me.sptList.ItemPadding.Left = 5
        Me.sptList.Location = New System.Drawing.Point(3, 3)
        Me.sptList.Name = "sptList"
        Me.sptList.ReorderTabsEnabled = True
        Me.sptList.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptList.SelectedTabIndex = 1
        Me.sptList.Size = New System.Drawing.Size(1344, 625)
        Me.sptList.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptList.TabIndex = 0
        Me.sptList.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2, Me.lblMRowID, Me.lblStampID, Me.txtMRowID})
        Me.sptList.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.sptM)
        Me.SuperTabControlPanel2.Controls.Add(Me.Label3)
        Me.SuperTabControlPanel2.Controls.Add(Me.sptDetail)
        Me.SuperTabControlPanel2.Controls.Add(Me.Label2)
        Me.SuperTabControlPanel2.Controls.Add(Me.ExpandablePanel1)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(1344, 602)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        '
        'sptM
        '
        '
        '
        '
        '
        '
        '
        Me.sptM.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.sptM.ControlBox.MenuBox.Name = ""
        Me.sptM.ControlBox.Name = ""
        Me.sptM.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.sptM.ControlBox.MenuBox, Me.sptM.ControlBox.CloseBox})
        Me.sptM.Controls.Add(Me.SuperTabControlPanel4)
        Me.sptM.Controls.Add(Me.SuperTabControlPanel5)
        Me.sptM.Controls.Add(Me.SuperTabControlPanel8)
        Me.sptM.Controls.Add(Me.SuperTabControlPanel6)
        Me.sptM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sptM.ItemPadding.Left = 5
        Me.sptM.Location = New System.Drawing.Point(405, 158)
        Me.sptM.Name = "sptM"
        Me.sptM.ReorderTabsEnabled = True
        Me.sptM.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptM.SelectedTabIndex = 0
        Me.sptM.Size = New System.Drawing.Size(939, 444)
        Me.sptM.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptM.TabIndex = 4
        Me.sptM.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabM, Me.tabS, Me.tabC, Me.tabRemarks, Me.btnUp, Me.btnDown, Me.btnTools})
        Me.sptM.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        '
        'SuperTabControlPanel4
        '
        Me.SuperTabControlPanel4.Controls.Add(Me.dgvMaterial)
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Location = New System.Drawing.Point(0, 25)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(939, 419)
        Me.SuperTabControlPanel4.TabIndex = 1
        Me.SuperTabControlPanel4.TabItem = Me.tabM
        '
        'dgvMaterial
        '
        Me.dgvMaterial.AllowUserToAddRows = False
        Me.dgvMaterial.AllowUserToDeleteRows = False
        Me.dgvMaterial.AllowUserToResizeRows = False
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.Linen
        Me.dgvMaterial.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle29
        Me.dgvMaterial.AutoColumnsName = True
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMaterial.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.dgvMaterial.ControlAutoShow = True
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMaterial.DefaultCellStyle = DataGridViewCellStyle31
        Me.dgvMaterial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMaterial.EnabledTop = True
        Me.dgvMaterial.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
        Me.dgvMaterial.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvMaterial.IsFindAuto = True
        Me.dgvMaterial.IsHideZero = True
        Me.dgvMaterial.IsMenu = True
        Me.dgvMaterial.IsSearchBarEnable = True
        Me.dgvMaterial.IsShow = False
        Me.dgvMaterial.IsUseAdvMenu = False
        Me.dgvMaterial.IsUsedID = False
        Me.dgvMaterial.IsUseSearchBar = True
        Me.dgvMaterial.IsUseSummaryBar = True
        Me.dgvMaterial.Location = New System.Drawing.Point(0, 0)
        Me.dgvMaterial.LockedEdit = True
        Me.dgvMaterial.Name = "dgvMaterial"
        Me.dgvMaterial.ShowRowNumber = True
        Me.dgvMaterial.Size = New System.Drawing.Size(939, 419)
        Me.dgvMaterial.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvMaterial.SQLException = ""
        Me.dgvMaterial.SQLNoRow = ""
        Me.dgvMaterial.SQLOrder = ""
        Me.dgvMaterial.SQLResult = ""
        Me.dgvMaterial.SQLSelect = ""
        Me.dgvMaterial.SQLWhere = ""
        Me.dgvMaterial.TabIndex = 0
        '
        'tabM
        '
        Me.tabM.AttachedControl = Me.SuperTabControlPanel4
        Me.tabM.GlobalItem = False
        Me.tabM.Name = "tabM"
        Me.tabM.Text = "3.Định mức NVL"
        '
        'SuperTabControlPanel5
        '
        Me.SuperTabControlPanel5.Controls.Add(Me.JS_GridBar1)
        Me.SuperTabControlPanel5.Controls.Add(Me.Panel1)
        Me.SuperTabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel5.Location = New System.Drawing.Point(0, 25)
        Me.SuperTabControlPanel5.Name = "SuperTabControlPanel5"
        Me.SuperTabControlPanel5.Size = New System.Drawing.Size(939, 419)
        Me.SuperTabControlPanel5.TabIndex = 0
        Me.SuperTabControlPanel5.TabItem = Me.tabC
        '
        'JS_GridBar1
        '
        Me.JS_GridBar1.AddEnabled = True
        Me.JS_GridBar1.AddTooltip = "Tách dòng"
        Me.JS_GridBar1.AddVisible = True
        Me.JS_GridBar1.BackColor = System.Drawing.Color.Transparent
        Me.JS_GridBar1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GridBar1.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_GridBar1.Copy1Enabled = True
        Me.JS_GridBar1.Copy1Tooltip = ""
        Me.JS_GridBar1.Copy1Visible = False
        Me.JS_GridBar1.Copy2Enabled = True
        Me.JS_GridBar1.Copy2Tooltip = ""
        Me.JS_GridBar1.Copy2Visible = False
        Me.JS_GridBar1.Data = Nothing
        Me.JS_GridBar1.DataGrid = Nothing
        Me.JS_GridBar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.JS_GridBar1.DownEnabled = True
        Me.JS_GridBar1.DownTooltip = "Dời dòng xuống dưới"
        Me.JS_GridBar1.DownVisible = True
        Me.JS_GridBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JS_GridBar1.Location = New System.Drawing.Point(909, 0)
        Me.JS_GridBar1.Name = "JS_GridBar1"
        Me.JS_GridBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_GridBar1.PKID = "RowID"
        Me.JS_GridBar1.RemoveEnabled = True
        Me.JS_GridBar1.RemoveTooltip = "Xóa dòng"
        Me.JS_GridBar1.RemoveVisible = True
        Me.JS_GridBar1.Size = New System.Drawing.Size(30, 419)
        Me.JS_GridBar1.TabIndex = 1
        Me.JS_GridBar1.UpEnabled = True
        Me.JS_GridBar1.UpTooltip = "Di chuyển dòng lên trên"
        Me.JS_GridBar1.UpVisible = True
        Me.JS_GridBar1.Value = CType(0, Byte)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvCost)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(939, 419)
        Me.Panel1.TabIndex = 0
        '
        'dgvCost
        '
        Me.dgvCost.AllowUserToAddRows = False
        Me.dgvCost.AllowUserToDeleteRows = False
        Me.dgvCost.AllowUserToResizeRows = False
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.Linen
        Me.dgvCost.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle32
        Me.dgvCost.AutoColumnsName = True
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCost.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.dgvCost.ControlAutoShow = True
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCost.DefaultCellStyle = DataGridViewCellStyle34
        Me.dgvCost.EnabledTop = True
        Me.dgvCost.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
        Me.dgvCost.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvCost.IsFindAuto = True
        Me.dgvCost.IsHideZero = True
        Me.dgvCost.IsMenu = True
        Me.dgvCost.IsSearchBarEnable = True
        Me.dgvCost.IsShow = False
        Me.dgvCost.IsUseAdvMenu = False
        Me.dgvCost.IsUsedID = False
        Me.dgvCost.IsUseSearchBar = True
        Me.dgvCost.IsUseSummaryBar = True
        Me.dgvCost.Location = New System.Drawing.Point(31, 12)
        Me.dgvCost.LockedEdit = True
        Me.dgvCost.Name = "dgvCost"
        Me.dgvCost.ShowRowNumber = True
        Me.dgvCost.Size = New System.Drawing.Size(102, 57)
        Me.dgvCost.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvCost.SQLException = ""
        Me.dgvCost.SQLNoRow = ""
        Me.dgvCost.SQLOrder = ""
        Me.dgvCost.SQLResult = ""
        Me.dgvCost.SQLSelect = ""
        Me.dgvCost.SQLWhere = ""
        Me.dgvCost.TabIndex = 0
        '
        'tabC
        '
        Me.tabC.AttachedControl = Me.SuperTabControlPanel5
        Me.tabC.GlobalItem = False
        Me.tabC.Name = "tabC"
        Me.tabC.Text = "5.Công việc thực hiện"
        '
        'SuperTabControlPanel8
        '
        Me.SuperTabControlPanel8.Controls.Add(Me.txtRemarks)
        Me.SuperTabControlPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel8.Location = New System.Drawing.Point(0, 25)
        Me.SuperTabControlPanel8.Name = "SuperTabControlPanel8"
        Me.SuperTabControlPanel8.Size = New System.Drawing.Size(939, 419)
        Me.SuperTabControlPanel8.TabIndex = 0
        Me.SuperTabControlPanel8.TabItem = Me.tabRemarks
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
        Me.txtRemarks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRemarks.FocusHighlightEnabled = True
        Me.txtRemarks.IsASCII = False
        Me.txtRemarks.Location = New System.Drawing.Point(0, 0)
        Me.txtRemarks.LockedEdit = True
        Me.txtRemarks.MaxLength = 2000
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.PreventEnterBeep = True
        Me.txtRemarks.Size = New System.Drawing.Size(939, 419)
        Me.txtRemarks.TabIndex = 1
        '
        'tabRemarks
        '
        Me.tabRemarks.AttachedControl = Me.SuperTabControlPanel8
        Me.tabRemarks.GlobalItem = False
        Me.tabRemarks.Name = "tabRemarks"
        Me.tabRemarks.Text = "Mô tả"
        '
        'SuperTabControlPanel6
        '
        Me.SuperTabControlPanel6.Controls.Add(Me.dgvScrap)
        Me.SuperTabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel6.Location = New System.Drawing.Point(0, 25)
        Me.SuperTabControlPanel6.Name = "SuperTabControlPanel6"
        Me.SuperTabControlPanel6.Size = New System.Drawing.Size(939, 419)
        Me.SuperTabControlPanel6.TabIndex = 0
        Me.SuperTabControlPanel6.TabItem = Me.tabS
        '
        'dgvScrap
        '
        Me.dgvScrap.AllowUserToAddRows = False
        Me.dgvScrap.AllowUserToDeleteRows = False
        Me.dgvScrap.AllowUserToResizeRows = False
        DataGridViewCellStyle35.BackColor = System.Drawing.Color.Linen
        Me.dgvScrap.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle35
        Me.dgvScrap.AutoColumnsName = True
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle36.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvScrap.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle36
        Me.dgvScrap.ControlAutoShow = True
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvScrap.DefaultCellStyle = DataGridViewCellStyle22
        Me.dgvScrap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvScrap.EnabledTop = True
        Me.dgvScrap.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
        Me.dgvScrap.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvScrap.IsFindAuto = True
        Me.dgvScrap.IsHideZero = True
        Me.dgvScrap.IsMenu = True
        Me.dgvScrap.IsSearchBarEnable = True
        Me.dgvScrap.IsShow = False
        Me.dgvScrap.IsUseAdvMenu = False
        Me.dgvScrap.IsUsedID = True
        Me.dgvScrap.IsUseSearchBar = True
        Me.dgvScrap.IsUseSummaryBar = True
        Me.dgvScrap.Location = New System.Drawing.Point(0, 0)
        Me.dgvScrap.LockedEdit = True
        Me.dgvScrap.Name = "dgvScrap"
        Me.dgvScrap.ShowRowNumber = True
        Me.dgvScrap.Size = New System.Drawing.Size(939, 419)
        Me.dgvScrap.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvScrap.SQLException = ""
        Me.dgvScrap.SQLNoRow = ""
        Me.dgvScrap.SQLOrder = ""
        Me.dgvScrap.SQLResult = ""
        Me.dgvScrap.SQLSelect = ""
        Me.dgvScrap.SQLWhere = ""
        Me.dgvScrap.TabIndex = 0
        '
        'tabS
        '
        Me.tabS.AttachedControl = Me.SuperTabControlPanel6
        Me.tabS.GlobalItem = False
        Me.tabS.Name = "tabS"
        Me.tabS.Text = "4.Phế liệu thu hồi"
        '
        'btnUp
        '
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Symbol = ChrW(&HF062)
        Me.btnUp.SymbolSize = 14.0!
        '
        'btnDown
        '
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Symbol = ChrW(&HF063)
        Me.btnDown.SymbolSize = 14.0!
        '
        'btnTools
        '
        Me.btnTools.AutoExpandOnClick = True
        Me.btnTools.BeginGroup = True
        Me.btnTools.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnTools.Image = My.Resources.Resources.Tag
        Me.btnTools.Name = "btnTools"
        Me.btnTools.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnCFI, Me.btnStage})
        Me.btnTools.Text = "Tiện ích"
        '
        'btnCFI
        '
        Me.btnCFI.Name = "btnCFI"
        Me.btnCFI.Symbol = ChrW(&HF0CA)
        Me.btnCFI.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCFI.SymbolSize = 12.0!
        Me.btnCFI.Text = "Nhập nhanh Nguyên liệu định mức"
        '
        'btnStage
        '
        Me.btnStage.Name = "btnStage"
        Me.btnStage.Symbol = ChrW(&HF0CB)
        Me.btnStage.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnStage.SymbolSize = 12.0!
        Me.btnStage.Text = "Nhập nhanh Quy trình sản xuất"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Location = New System.Drawing.Point(405, 153)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(939, 5)
        Me.Label3.TabIndex = 3
        '
        'sptDetail
        '
        '
        '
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
        Me.sptDetail.Controls.Add(Me.SuperTabControlPanel3)
        Me.sptDetail.Controls.Add(Me.SuperTabControlPanel7)
        Me.sptDetail.Dock = System.Windows.Forms.DockStyle.Top
        Me.sptDetail.ItemPadding.Left = 5
        Me.sptDetail.Location = New System.Drawing.Point(405, 0)
        Me.sptDetail.Name = "sptDetail"
        Me.sptDetail.ReorderTabsEnabled = True
        Me.sptDetail.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptDetail.SelectedTabIndex = 0
        Me.sptDetail.Size = New System.Drawing.Size(939, 153)
        Me.sptDetail.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptDetail.TabIndex = 2
        Me.sptDetail.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabF1, Me.tabF2, Me.btnCopy, Me.btnCopyCS, Me.lblStageID})
        Me.sptDetail.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.JS_Panel1)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 25)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(939, 128)
        Me.SuperTabControlPanel3.TabIndex = 1
        Me.SuperTabControlPanel3.TabItem = Me.tabF1
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.nudFactor2)
        Me.JS_Panel1.Controls.Add(Me.JS_Label11)
        Me.JS_Panel1.Controls.Add(Me.nudFactor1)
        Me.JS_Panel1.Controls.Add(Me.JS_Label10)
        Me.JS_Panel1.Controls.Add(Me.JS_Label9)
        Me.JS_Panel1.Controls.Add(Me.txtVolUMID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label8)
        Me.JS_Panel1.Controls.Add(Me.nudScrapPer)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.txtInvUMID)
        Me.JS_Panel1.Controls.Add(Me.txtiAppName)
        Me.JS_Panel1.Controls.Add(Me.btniApp)
        Me.JS_Panel1.Controls.Add(Me.cmbiApp)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.txtMemoEG)
        Me.JS_Panel1.Controls.Add(Me.txtMemoVN)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.txtFItemName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.nudFItemSize)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.cmbFColorID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtFItemID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(939, 128)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'nudFactor2
        '
        Me.nudFactor2.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudFactor2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudFactor2.DecimalPlaces = 6
        Me.nudFactor2.Enabled = False
        Me.nudFactor2.FocusColor = System.Drawing.Color.Yellow
        Me.nudFactor2.Location = New System.Drawing.Point(633, 76)
        Me.nudFactor2.LockedEdit = False
        Me.nudFactor2.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudFactor2.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudFactor2.Name = "nudFactor2"
        Me.nudFactor2.Size = New System.Drawing.Size(99, 20)
        Me.nudFactor2.TabIndex = 24
        Me.nudFactor2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudFactor2.ThousandsSeparator = True
        '
        'JS_Label11
        '
        Me.JS_Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label11.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label11.GradientRightToLeft = False
        Me.JS_Label11.Location = New System.Drawing.Point(550, 76)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(81, 20)
        Me.JS_Label11.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.TabIndex = 23
        Me.JS_Label11.Text = "HS đổi 2-->1:"
        Me.JS_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label11.UseGradient = False
        '
        'nudFactor1
        '
        Me.nudFactor1.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudFactor1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudFactor1.DecimalPlaces = 6
        Me.nudFactor1.Enabled = False
        Me.nudFactor1.FocusColor = System.Drawing.Color.Yellow
        Me.nudFactor1.Location = New System.Drawing.Point(633, 54)
        Me.nudFactor1.LockedEdit = False
        Me.nudFactor1.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudFactor1.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudFactor1.Name = "nudFactor1"
        Me.nudFactor1.Size = New System.Drawing.Size(99, 20)
        Me.nudFactor1.TabIndex = 22
        Me.nudFactor1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudFactor1.ThousandsSeparator = True
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label10.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label10.GradientRightToLeft = False
        Me.JS_Label10.Location = New System.Drawing.Point(550, 54)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(81, 20)
        Me.JS_Label10.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.TabIndex = 21
        Me.JS_Label10.Text = "HS đổi 1-->2:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label9.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label9.GradientRightToLeft = False
        Me.JS_Label9.Location = New System.Drawing.Point(550, 32)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(81, 20)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 19
        Me.JS_Label9.Text = "Đơn vị tính 2:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label9.UseGradient = False
        '
        'txtVolUMID
        '
        Me.txtVolUMID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtVolUMID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVolUMID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtVolUMID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVolUMID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVolUMID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVolUMID.Border.Class = "TextBoxBorder"
        Me.txtVolUMID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVolUMID.Enabled = False
        Me.txtVolUMID.FocusHighlightEnabled = True
        Me.txtVolUMID.IsASCII = False
        Me.txtVolUMID.Location = New System.Drawing.Point(633, 32)
        Me.txtVolUMID.LockedEdit = False
        Me.txtVolUMID.Name = "txtVolUMID"
        Me.txtVolUMID.PreventEnterBeep = True
        Me.txtVolUMID.Size = New System.Drawing.Size(99, 20)
        Me.txtVolUMID.TabIndex = 20
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(550, 10)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(81, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 17
        Me.JS_Label8.Text = "Đơn vị tính 1:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        '
        'nudScrapPer
        '
        Me.nudScrapPer.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudScrapPer.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudScrapPer.DecimalPlaces = 4
        Me.nudScrapPer.FocusColor = System.Drawing.Color.Yellow
        Me.nudScrapPer.Location = New System.Drawing.Point(122, 99)
        Me.nudScrapPer.LockedEdit = True
        Me.nudScrapPer.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudScrapPer.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudScrapPer.Name = "nudScrapPer"
        Me.nudScrapPer.Size = New System.Drawing.Size(93, 20)
        Me.nudScrapPer.TabIndex = 12
        Me.nudScrapPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudScrapPer.ThousandsSeparator = True
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(12, 99)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(107, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 11
        Me.JS_Label7.Text = "Tỉ lệ (%) phế liệu:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'txtInvUMID
        '
        Me.txtInvUMID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtInvUMID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvUMID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvUMID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvUMID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvUMID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvUMID.Border.Class = "TextBoxBorder"
        Me.txtInvUMID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvUMID.Enabled = False
        Me.txtInvUMID.FocusHighlightEnabled = True
        Me.txtInvUMID.IsASCII = False
        Me.txtInvUMID.Location = New System.Drawing.Point(633, 10)
        Me.txtInvUMID.LockedEdit = False
        Me.txtInvUMID.Name = "txtInvUMID"
        Me.txtInvUMID.PreventEnterBeep = True
        Me.txtInvUMID.Size = New System.Drawing.Size(99, 20)
        Me.txtInvUMID.TabIndex = 18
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
        Me.txtiAppName.Location = New System.Drawing.Point(407, 99)
        Me.txtiAppName.LockedEdit = False
        Me.txtiAppName.Name = "txtiAppName"
        Me.txtiAppName.PreventEnterBeep = True
        Me.txtiAppName.Size = New System.Drawing.Size(325, 20)
        Me.txtiAppName.TabIndex = 16
        '
        'btniApp
        '
        Me.btniApp.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btniApp.AutoExpandOnClick = True
        Me.btniApp.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btniApp.Location = New System.Drawing.Point(327, 99)
        Me.btniApp.LockedEdit = False
        Me.btniApp.Name = "btniApp"
        Me.btniApp.Size = New System.Drawing.Size(77, 20)
        Me.btniApp.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btniApp.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnAR1, Me.btnAR2})
        Me.btniApp.Symbol = ChrW(&HF046)
        Me.btniApp.SymbolSize = 12.0!
        Me.btniApp.TabIndex = 15
        Me.btniApp.Tag2 = Nothing
        Me.btniApp.Text = "Xét duyệt"
        '
        'btnAR1
        '
        Me.btnAR1.Name = "btnAR1"
        Me.btnAR1.Text = "Duyệt định mức sản phẩm hiện tại"
        '
        'btnAR2
        '
        Me.btnAR2.Name = "btnAR2"
        Me.btnAR2.Text = "Duyệt định mức tất cả sản phẩm con"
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
        Me.cmbiApp.IsASCII = False
        Me.cmbiApp.IsEmbed = False
        Me.cmbiApp.IsUseSP = False
        Me.cmbiApp.Location = New System.Drawing.Point(284, 99)
        Me.cmbiApp.LockedEdit = False
        Me.cmbiApp.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbiApp.Name = "cmbiApp"
        Me.cmbiApp.PreventEnterBeep = True
        Me.cmbiApp.RowHeadersVisible = True
        Me.cmbiApp.SelectedIndex = -1
        Me.cmbiApp.SelectedValue = ""
        Me.cmbiApp.Size = New System.Drawing.Size(40, 20)
        Me.cmbiApp.SQLSearchID = Nothing
        Me.cmbiApp.SQLTableName = Nothing
        Me.cmbiApp.SQLValueMember = Nothing
        Me.cmbiApp.TabIndex = 14
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(221, 99)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(60, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 13
        Me.JS_Label6.Text = "Xét duyệt:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'txtMemoEG
        '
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
        Me.txtMemoEG.Location = New System.Drawing.Point(95, 76)
        Me.txtMemoEG.LockedEdit = True
        Me.txtMemoEG.Name = "txtMemoEG"
        Me.txtMemoEG.PreventEnterBeep = True
        Me.txtMemoEG.Size = New System.Drawing.Size(449, 20)
        Me.txtMemoEG.TabIndex = 10
        '
        'txtMemoVN
        '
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
        Me.txtMemoVN.Location = New System.Drawing.Point(95, 54)
        Me.txtMemoVN.LockedEdit = True
        Me.txtMemoVN.Name = "txtMemoVN"
        Me.txtMemoVN.PreventEnterBeep = True
        Me.txtMemoVN.Size = New System.Drawing.Size(449, 20)
        Me.txtMemoVN.TabIndex = 9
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
        Me.JS_Label5.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 8
        Me.JS_Label5.Text = "Diễn giải:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'txtFItemName
        '
        Me.txtFItemName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtFItemName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFItemName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtFItemName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFItemName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFItemName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFItemName.Border.Class = "TextBoxBorder"
        Me.txtFItemName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFItemName.Enabled = False
        Me.txtFItemName.FocusHighlightEnabled = True
        Me.txtFItemName.IsASCII = False
        Me.txtFItemName.Location = New System.Drawing.Point(95, 32)
        Me.txtFItemName.LockedEdit = False
        Me.txtFItemName.Name = "txtFItemName"
        Me.txtFItemName.PreventEnterBeep = True
        Me.txtFItemName.Size = New System.Drawing.Size(449, 20)
        Me.txtFItemName.TabIndex = 7
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 6
        Me.JS_Label4.Text = "Tên sản phẩm:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'nudFItemSize
        '
        Me.nudFItemSize.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudFItemSize.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudFItemSize.FocusColor = System.Drawing.Color.Yellow
        Me.nudFItemSize.Location = New System.Drawing.Point(480, 10)
        Me.nudFItemSize.LockedEdit = True
        Me.nudFItemSize.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudFItemSize.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudFItemSize.Name = "nudFItemSize"
        Me.nudFItemSize.Size = New System.Drawing.Size(64, 20)
        Me.nudFItemSize.TabIndex = 5
        Me.nudFItemSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudFItemSize.ThousandsSeparator = True
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(407, 10)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(70, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 4
        Me.JS_Label3.Text = "Cỡ/Size:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'cmbFColorID
        '
        Me.cmbFColorID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbFColorID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbFColorID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbFColorID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbFColorID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbFColorID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbFColorID.Border.Class = "TextBoxBorder"
        Me.cmbFColorID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbFColorID.Cached = Nothing
        Me.cmbFColorID.CacheID = Nothing
        Me.cmbFColorID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbFColorID.ColumnHeadersVisible = True
        Me.cmbFColorID.ColumnShow = CType(2, Byte)
        Me.cmbFColorID.FillterVisible = False
        Me.cmbFColorID.FocusHighlightEnabled = True
        Me.cmbFColorID.iAllow = CType(0, Byte)
        Me.cmbFColorID.iOption = CType(0, Byte)
        Me.cmbFColorID.IsASCII = True
        Me.cmbFColorID.IsEmbed = False
        Me.cmbFColorID.IsUseSP = False
        Me.cmbFColorID.Location = New System.Drawing.Point(284, 10)
        Me.cmbFColorID.LockedEdit = True
        Me.cmbFColorID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbFColorID.Name = "cmbFColorID"
        Me.cmbFColorID.PreventEnterBeep = True
        Me.cmbFColorID.RowHeadersVisible = True
        Me.cmbFColorID.SelectedIndex = -1
        Me.cmbFColorID.SelectedValue = ""
        Me.cmbFColorID.Size = New System.Drawing.Size(120, 20)
        Me.cmbFColorID.SQLSearchID = Nothing
        Me.cmbFColorID.SQLTableName = Nothing
        Me.cmbFColorID.SQLValueMember = Nothing
        Me.cmbFColorID.TabIndex = 3
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(221, 10)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(60, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 2
        Me.JS_Label2.Text = "Mã màu:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'txtFItemID
        '
        Me.txtFItemID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtFItemID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFItemID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtFItemID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFItemID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFItemID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFItemID.Border.Class = "TextBoxBorder"
        Me.txtFItemID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFItemID.Enabled = False
        Me.txtFItemID.FocusHighlightEnabled = True
        Me.txtFItemID.IsASCII = False
        Me.txtFItemID.Location = New System.Drawing.Point(95, 10)
        Me.txtFItemID.LockedEdit = False
        Me.txtFItemID.Name = "txtFItemID"
        Me.txtFItemID.PreventEnterBeep = True
        Me.txtFItemID.Size = New System.Drawing.Size(120, 20)
        Me.txtFItemID.TabIndex = 1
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
        Me.JS_Label1.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Sản phẩm:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'tabF1
        '
        Me.tabF1.AttachedControl = Me.SuperTabControlPanel3
        Me.tabF1.GlobalItem = False
        Me.tabF1.Name = "tabF1"
        Me.tabF1.Text = "Thông tin sản phẩm"
        '
        'SuperTabControlPanel7
        '
        Me.SuperTabControlPanel7.Controls.Add(Me.JS_Panel2)
        Me.SuperTabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel7.Location = New System.Drawing.Point(0, 25)
        Me.SuperTabControlPanel7.Name = "SuperTabControlPanel7"
        Me.SuperTabControlPanel7.Size = New System.Drawing.Size(939, 128)
        Me.SuperTabControlPanel7.TabIndex = 0
        Me.SuperTabControlPanel7.TabItem = Me.tabF2
        '
        'JS_Panel2
        '
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.chkIsFGood)
        Me.JS_Panel2.Controls.Add(Me.chkIsSize)
        Me.JS_Panel2.Controls.Add(Me.chkIsColor)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel2.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(939, 128)
        Me.JS_Panel2.TabIndex = 0
        Me.JS_Panel2.Value = 0
        '
        'chkIsFGood
        '
        Me.chkIsFGood.AutoSize = True
        Me.chkIsFGood.Enabled = False
        Me.chkIsFGood.Location = New System.Drawing.Point(12, 10)
        Me.chkIsFGood.LockedEdit = False
        Me.chkIsFGood.Name = "chkIsFGood"
        Me.chkIsFGood.Size = New System.Drawing.Size(166, 18)
        Me.chkIsFGood.TabIndex = 0
        Me.chkIsFGood.TabStop = False
        Me.chkIsFGood.Text = "Thành phẩm/Bán thành phẩm"
        Me.chkIsFGood.UseVisualStyleBackColor = True
        '
        'chkIsSize
        '
        Me.chkIsSize.AutoSize = True
        Me.chkIsSize.Enabled = False
        Me.chkIsSize.Location = New System.Drawing.Point(12, 56)
        Me.chkIsSize.LockedEdit = False
        Me.chkIsSize.Name = "chkIsSize"
        Me.chkIsSize.Size = New System.Drawing.Size(170, 18)
        Me.chkIsSize.TabIndex = 2
        Me.chkIsSize.TabStop = False
        Me.chkIsSize.Text = "Sản phẩm quản lý chi tiết Size"
        Me.chkIsSize.UseVisualStyleBackColor = True
        '
        'chkIsColor
        '
        Me.chkIsColor.AutoSize = True
        Me.chkIsColor.Enabled = False
        Me.chkIsColor.Location = New System.Drawing.Point(12, 33)
        Me.chkIsColor.LockedEdit = False
        Me.chkIsColor.Name = "chkIsColor"
        Me.chkIsColor.Size = New System.Drawing.Size(169, 18)
        Me.chkIsColor.TabIndex = 1
        Me.chkIsColor.TabStop = False
        Me.chkIsColor.Text = "Sản phẩm quản lý chi tiết màu"
        Me.chkIsColor.UseVisualStyleBackColor = True
        '
        'tabF2
        '
        Me.tabF2.AttachedControl = Me.SuperTabControlPanel7
        Me.tabF2.GlobalItem = False
        Me.tabF2.Name = "tabF2"
        Me.tabF2.Text = "Thông tin khác"
        '
        'btnCopy
        '
        Me.btnCopy.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Symbol = ChrW(&HF090)
        Me.btnCopy.SymbolSize = 14.0!
        Me.btnCopy.Text = "Sao chép định mức"
        '
        'btnCopyCS
        '
        Me.btnCopyCS.AutoExpandOnClick = True
        Me.btnCopyCS.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnCopyCS.Name = "btnCopyCS"
        Me.btnCopyCS.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnCopySize, Me.btnCopyColor})
        Me.btnCopyCS.Symbol = ChrW(&HF0C5)
        Me.btnCopyCS.SymbolSize = 14.0!
        Me.btnCopyCS.Text = "Sao chép Màu-Size"
        '
        'btnCopySize
        '
        Me.btnCopySize.Name = "btnCopySize"
        Me.btnCopySize.Text = "Sao chép Size"
        '
        'btnCopyColor
        '
        Me.btnCopyColor.Name = "btnCopyColor"
        Me.btnCopyColor.Text = "Sao chép Màu"
        '
        'lblStageID
        '
        Me.lblStageID.Name = "lblStageID"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label2.Location = New System.Drawing.Point(400, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(5, 602)
        Me.Label2.TabIndex = 1
        '
        'ExpandablePanel1
        '
        Me.ExpandablePanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.ExpandablePanel1.CollapseDirection = DevComponents.DotNetBar.eCollapseDirection.TopToBottom
        Me.ExpandablePanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ExpandablePanel1.Controls.Add(Me.tvPN)
        Me.ExpandablePanel1.DisabledBackColor = System.Drawing.Color.Empty
        Me.ExpandablePanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ExpandablePanel1.ExpandOnTitleClick = True
        Me.ExpandablePanel1.HideControlsWhenCollapsed = True
        Me.ExpandablePanel1.Location = New System.Drawing.Point(0, 0)
        Me.ExpandablePanel1.Name = "ExpandablePanel1"
        Me.ExpandablePanel1.Size = New System.Drawing.Size(400, 602)
        Me.ExpandablePanel1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.ExpandablePanel1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.ExpandablePanel1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpandablePanel1.Style.GradientAngle = 90
        Me.ExpandablePanel1.TabIndex = 0
        Me.ExpandablePanel1.TitleHeight = 24
        Me.ExpandablePanel1.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel1.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandablePanel1.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ExpandablePanel1.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.ExpandablePanel1.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandablePanel1.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.ExpandablePanel1.TitleStyle.GradientAngle = 90
        Me.ExpandablePanel1.TitleText = "Cấu trúc định mức"
        '
        'tvPN
        '
        Me.tvPN.AccessibleRole = System.Windows.Forms.AccessibleRole.Outline
        Me.tvPN.AllowDrop = True
        Me.tvPN.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.tvPN.BackgroundStyle.Class = "TreeBorderKey"
        Me.tvPN.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tvPN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvPN.Location = New System.Drawing.Point(0, 24)
        Me.tvPN.Name = "tvPN"
        Me.tvPN.NodesConnector = Me.NodeConnector1
        Me.tvPN.NodeStyle = Me.stlParent
        Me.tvPN.PathSeparator = ";"
        Me.tvPN.Size = New System.Drawing.Size(400, 578)
        Me.tvPN.Styles.Add(Me.stlParent)
        Me.tvPN.Styles.Add(Me.stlChild)
        Me.tvPN.TabIndex = 0
        '
        'NodeConnector1
        '
        Me.NodeConnector1.LineColor = System.Drawing.SystemColors.ControlText
        '
        'stlParent
        '
        Me.stlParent.BackColor = System.Drawing.Color.Transparent
        Me.stlParent.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.stlParent.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.stlParent.Name = "stlParent"
        Me.stlParent.TextColor = System.Drawing.Color.Black
        '
        'stlChild
        '
        Me.stlChild.BackColor = System.Drawing.Color.Transparent
        Me.stlChild.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.stlChild.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.stlChild.Name = "stlChild"
        Me.stlChild.TextColor = System.Drawing.Color.DarkGreen
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "2.Định mức"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.dgvList)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(1344, 602)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Me.dgvList.AllowUserToResizeRows = False
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.Linen
        Me.dgvList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle23
        Me.dgvList.AutoColumnsName = True
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.dgvList.ControlAutoShow = True
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle25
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
        Me.dgvList.Size = New System.Drawing.Size(1344, 602)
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
        Me.SuperTabItem1.Text = "1.Sản phẩm"
        '
        'lblMRowID
        '
        Me.lblMRowID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblMRowID.Name = "lblMRowID"
        Me.lblMRowID.Stretch = True
        Me.lblMRowID.Width = 10
        '
        'lblStampID
        '
        Me.lblStampID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblStampID.Name = "lblStampID"
        Me.lblStampID.Stretch = True
        Me.lblStampID.Width = 10
        '
        'txtMRowID
        '
        Me.txtMRowID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.txtMRowID.Name = "txtMRowID"
        Me.txtMRowID.Stretch = True
        Me.txtMRowID.Width = 10
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "1")
        Me.ImageList1.Images.SetKeyName(1, "2")
        '
        'PM_frmProductionNorm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1350, 662)
        Me.Controls.Add(Me.sptList)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "PM_frmProductionNorm"
        Me.Text = "Định mức sản xuất"
        CType(Me.sptList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptList.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.sptM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptM.ResumeLayout(False)
        Me.SuperTabControlPanel4.ResumeLayout(False)
        CType(Me.dgvMaterial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel5.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvCost, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel8.ResumeLayout(False)
        Me.SuperTabControlPanel6.ResumeLayout(False)
        CType(Me.dgvScrap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sptDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptDetail.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.nudFactor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFactor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudScrapPer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFItemSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel7.ResumeLayout(False)
        Me.JS_Panel2.ResumeLayout(False)
        Me.JS_Panel2.PerformLayout()
        Me.ExpandablePanel1.ResumeLayout(False)
        CType(Me.tvPN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
