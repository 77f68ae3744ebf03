Imports Cyvotor.Libs

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CF_frmACode4List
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CF_frmACode4List))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.txtParentName = New Cyvotor.Libs.JS_TextBox
        Me.chkIsParent = New Cyvotor.Libs.JS_CheckBox
        Me.cmbParentID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label
        Me.chkIsLocked = New Cyvotor.Libs.JS_CheckBox
        Me.txtACode4Name = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label
        Me.txtACode4ID = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dgvList = New Cyvotor.Libs.JS_GridX
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ExpandablePanel1 = New DevComponents.DotNetBar.ExpandablePanel
        Me.tvTree = New DevComponents.AdvTree.AdvTree
        Me.nodHome = New DevComponents.AdvTree.Node
        Me.styleParent = New DevComponents.DotNetBar.ElementStyle
        Me.NodeConnector1 = New DevComponents.AdvTree.NodeConnector
        Me.styleDetail = New DevComponents.DotNetBar.ElementStyle
        Me.JS_Panel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.ExpandablePanel1.SuspendLayout()
        CType(Me.tvTree, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.txtParentName)
        Me.JS_Panel1.Controls.Add(Me.chkIsParent)
        Me.JS_Panel1.Controls.Add(Me.cmbParentID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.chkIsLocked)
        Me.JS_Panel1.Controls.Add(Me.txtACode4Name)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtACode4ID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(305, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(920, 89)
        Me.JS_Panel1.TabIndex = 2
        Me.JS_Panel1.Value = 0
        '
        'txtParentName
        '
        Me.txtParentName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtParentName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtParentName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtParentName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtParentName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtParentName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtParentName.Border.Class = "TextBoxBorder"
        Me.txtParentName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtParentName.Enabled = False
        Me.txtParentName.FocusHighlightEnabled = True
        Me.txtParentName.IsASCII = False
        Me.txtParentName.Location = New System.Drawing.Point(252, 34)
        Me.txtParentName.LockedEdit = False
        Me.txtParentName.Name = "txtParentName"
        Me.txtParentName.PreventEnterBeep = True
        Me.txtParentName.ReadOnly = True
        Me.txtParentName.Size = New System.Drawing.Size(295, 20)
        Me.txtParentName.TabIndex = 6
        '
        'chkIsParent
        '
        Me.chkIsParent.AutoSize = True
        Me.chkIsParent.Location = New System.Drawing.Point(252, 13)
        Me.chkIsParent.LockedEdit = True
        Me.chkIsParent.Name = "chkIsParent"
        Me.chkIsParent.Size = New System.Drawing.Size(123, 18)
        Me.chkIsParent.TabIndex = 2
        Me.chkIsParent.TabStop = False
        Me.chkIsParent.Text = "Là Mã phân tích cha"
        Me.chkIsParent.UseVisualStyleBackColor = True
        '
        'cmbParentID
        '
        Me.cmbParentID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbParentID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbParentID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbParentID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbParentID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbParentID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbParentID.Border.Class = "TextBoxBorder"
        Me.cmbParentID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbParentID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbParentID.ColumnHeadersVisible = True
        Me.cmbParentID.ColumnShow = CType(2, Byte)
        Me.cmbParentID.FillterVisible = False
        Me.cmbParentID.FocusHighlightEnabled = True
        Me.cmbParentID.IsASCII = True
        Me.cmbParentID.IsEmbed = False
        Me.cmbParentID.Location = New System.Drawing.Point(146, 34)
        Me.cmbParentID.LockedEdit = True
        Me.cmbParentID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbParentID.Name = "cmbParentID"
        Me.cmbParentID.PreventEnterBeep = True
        Me.cmbParentID.SelectedIndex = -1
        Me.cmbParentID.Size = New System.Drawing.Size(100, 20)
        Me.cmbParentID.SQLSearchID = Nothing
        Me.cmbParentID.SQLValueMember = Nothing
        Me.cmbParentID.TabIndex = 5
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(12, 34)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(130, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 4
        Me.JS_Label5.Text = "Mã phân tích cha:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'chkIsLocked
        '
        Me.chkIsLocked.AutoSize = True
        Me.chkIsLocked.Location = New System.Drawing.Point(446, 13)
        Me.chkIsLocked.LockedEdit = True
        Me.chkIsLocked.Name = "chkIsLocked"
        Me.chkIsLocked.Size = New System.Drawing.Size(101, 18)
        Me.chkIsLocked.TabIndex = 3
        Me.chkIsLocked.TabStop = False
        Me.chkIsLocked.Text = "Ngưng sử dụng"
        Me.chkIsLocked.UseVisualStyleBackColor = True
        '
        'txtACode4Name
        '
        Me.txtACode4Name.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtACode4Name.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtACode4Name.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtACode4Name.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtACode4Name.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtACode4Name.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtACode4Name.Border.Class = "TextBoxBorder"
        Me.txtACode4Name.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtACode4Name.FocusHighlightEnabled = True
        Me.txtACode4Name.IsASCII = False
        Me.txtACode4Name.Location = New System.Drawing.Point(146, 56)
        Me.txtACode4Name.LockedEdit = True
        Me.txtACode4Name.MaxLength = 100
        Me.txtACode4Name.Name = "txtACode4Name"
        Me.txtACode4Name.PreventEnterBeep = True
        Me.txtACode4Name.Size = New System.Drawing.Size(401, 20)
        Me.txtACode4Name.TabIndex = 8
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(12, 56)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(130, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 7
        Me.JS_Label2.Text = "Tên phân tích 4:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'txtACode4ID
        '
        Me.txtACode4ID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtACode4ID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtACode4ID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtACode4ID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtACode4ID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtACode4ID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtACode4ID.Border.Class = "TextBoxBorder"
        Me.txtACode4ID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtACode4ID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtACode4ID.FocusHighlightEnabled = True
        Me.txtACode4ID.IsASCII = True
        Me.txtACode4ID.Location = New System.Drawing.Point(146, 12)
        Me.txtACode4ID.LockedEdit = True
        Me.txtACode4ID.MaxLength = 20
        Me.txtACode4ID.Name = "txtACode4ID"
        Me.txtACode4ID.PreventEnterBeep = True
        Me.txtACode4ID.Size = New System.Drawing.Size(100, 20)
        Me.txtACode4ID.TabIndex = 1
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(12, 12)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(130, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Mã phân tích 4:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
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
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(305, 94)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = True
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(920, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 4
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvList)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(305, 125)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(920, 452)
        Me.Panel1.TabIndex = 6
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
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
        Me.dgvList.IsHideZero = False
        Me.dgvList.IsMenu = True
        Me.dgvList.IsShow = False
        Me.dgvList.IsUsedID = True
        Me.dgvList.IsUseSearchBar = True
        Me.dgvList.IsUseSummaryBar = True
        Me.dgvList.Location = New System.Drawing.Point(0, 0)
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.Size = New System.Drawing.Size(920, 452)
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvList.SQLException = ""
        Me.dgvList.SQLNoRow = ""
        Me.dgvList.SQLOrder = ""
        Me.dgvList.SQLResult = ""
        Me.dgvList.SQLSelect = ""
        Me.dgvList.SQLWhere = ""
        Me.dgvList.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.JS_ActionBar1)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.JS_Panel1)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.ExpandablePanel1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1225, 577)
        Me.Panel2.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Location = New System.Drawing.Point(305, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(920, 5)
        Me.Label3.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(305, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(920, 5)
        Me.Label2.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(300, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(5, 577)
        Me.Label1.TabIndex = 1
        '
        'ExpandablePanel1
        '
        Me.ExpandablePanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.ExpandablePanel1.CollapseDirection = DevComponents.DotNetBar.eCollapseDirection.TopToBottom
        Me.ExpandablePanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ExpandablePanel1.Controls.Add(Me.tvTree)
        Me.ExpandablePanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ExpandablePanel1.HideControlsWhenCollapsed = True
        Me.ExpandablePanel1.Location = New System.Drawing.Point(0, 0)
        Me.ExpandablePanel1.Name = "ExpandablePanel1"
        Me.ExpandablePanel1.Size = New System.Drawing.Size(300, 577)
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
        Me.ExpandablePanel1.TabIndex = 1
        Me.ExpandablePanel1.TitleHeight = 24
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
        Me.ExpandablePanel1.TitleText = "Title Bar"
        '
        'tvTree
        '
        Me.tvTree.AccessibleRole = System.Windows.Forms.AccessibleRole.Outline
        Me.tvTree.AllowDrop = True
        Me.tvTree.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.tvTree.BackgroundStyle.Class = "TreeBorderKey"
        Me.tvTree.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tvTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvTree.Location = New System.Drawing.Point(0, 24)
        Me.tvTree.Name = "tvTree"
        Me.tvTree.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.nodHome})
        Me.tvTree.NodesConnector = Me.NodeConnector1
        Me.tvTree.NodeStyle = Me.styleParent
        Me.tvTree.PathSeparator = ";"
        Me.tvTree.Size = New System.Drawing.Size(300, 553)
        Me.tvTree.Styles.Add(Me.styleParent)
        Me.tvTree.Styles.Add(Me.styleDetail)
        Me.tvTree.TabIndex = 0
        '
        'nodHome
        '
        Me.nodHome.Image = Global.Cyvotor.CF.My.Resources.Resources.Home
        Me.nodHome.Name = "nodHome"
        Me.nodHome.Style = Me.styleParent
        '
        'styleParent
        '
        Me.styleParent.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.styleParent.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.styleParent.Name = "styleParent"
        Me.styleParent.TextColor = System.Drawing.SystemColors.ControlText
        '
        'NodeConnector1
        '
        Me.NodeConnector1.LineColor = System.Drawing.SystemColors.ControlText
        '
        'styleDetail
        '
        Me.styleDetail.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.styleDetail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.styleDetail.Name = "styleDetail"
        '
        'CF_frmACode4List
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1231, 583)
        Me.Controls.Add(Me.Panel2)
        Me.KeyPreview = True
        Me.Name = "CF_frmACode4List"
        Me.Status = CType(3, Byte)
        Me.Text = "ACode4 List"
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ExpandablePanel1.ResumeLayout(False)
        CType(Me.tvTree, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtACode4ID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents chkIsLocked As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents txtACode4Name As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dgvList As Cyvotor.Libs.JS_GridX
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tvTree As DevComponents.AdvTree.AdvTree
    Friend WithEvents NodeConnector1 As DevComponents.AdvTree.NodeConnector
    Friend WithEvents styleParent As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbParentID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsParent As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents txtParentName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents styleDetail As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents nodHome As DevComponents.AdvTree.Node
    Friend WithEvents ExpandablePanel1 As DevComponents.DotNetBar.ExpandablePanel
End Class
