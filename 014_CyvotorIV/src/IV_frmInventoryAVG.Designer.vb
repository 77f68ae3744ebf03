<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IV_frmInventoryAVG
    Inherits Libs.JS_Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IV_frmInventoryAVG))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.ProgressBarX1 = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.JS_iData1 = New Cyvotor.Libs.JS_iData()
        Me.JS_Option31 = New Cyvotor.Libs.JS_Option3()
        Me.sptOption = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.Panel2 = New Cyvotor.Libs.JS_Panel()
        Me.chkIsClear = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsAcct = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsDelEmpty = New Cyvotor.Libs.JS_CheckBox()
        Me.chk154 = New Cyvotor.Libs.JS_CheckBox()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.chkIsII = New Cyvotor.Libs.JS_CheckBox()
        Me.nudCount = New Cyvotor.Libs.JS_NumericUpDown()
        Me.chkIsScale = New Cyvotor.Libs.JS_CheckBox()
        Me.tab1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvList = New Cyvotor.Libs.JS_Grid()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.JS_Option21 = New Cyvotor.Libs.JS_Option2()
        Me.AP_PeriodDate1 = New Cyvotor.ALL.AP_PeriodDate()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.sptOption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptOption.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.nudCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.JS_Panel1)
        Me.Panel1.Controls.Add(Me.JS_iData1)
        Me.Panel1.Controls.Add(Me.JS_Option31)
        Me.Panel1.Controls.Add(Me.sptOption)
        Me.Panel1.Controls.Add(Me.JS_Option21)
        Me.Panel1.Controls.Add(Me.AP_PeriodDate1)
        Me.Panel1.Location = New System.Drawing.Point(72, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(506, 384)
        Me.Panel1.TabIndex = 0
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddEnable = True
        Me.JS_ActionBar1.AddImage = CType(resources.GetObject("JS_ActionBar1.AddImage"), System.Drawing.Image)
        Me.JS_ActionBar1.AddText = "&Thực hiện"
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
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 355)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = False
        Me.JS_ActionBar1.Size = New System.Drawing.Size(506, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 6
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 350)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(506, 5)
        Me.Label1.TabIndex = 7
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.ProgressBarX1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 317)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(506, 33)
        Me.JS_Panel1.TabIndex = 5
        Me.JS_Panel1.Value = 0
        '
        'ProgressBarX1
        '
        Me.ProgressBarX1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ProgressBarX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ProgressBarX1.ForeColor = System.Drawing.Color.Blue
        Me.ProgressBarX1.Location = New System.Drawing.Point(18, 5)
        Me.ProgressBarX1.Name = "ProgressBarX1"
        Me.ProgressBarX1.Size = New System.Drawing.Size(472, 24)
        Me.ProgressBarX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ProgressBarX1.TabIndex = 0
        Me.ProgressBarX1.TextVisible = True
        '
        'JS_iData1
        '
        Me.JS_iData1.BackColor = System.Drawing.Color.Transparent
        Me.JS_iData1.BorderColor = System.Drawing.Color.Teal
        Me.JS_iData1.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.JS_iData1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_iData1.Enable1 = "True"
        Me.JS_iData1.Enable2 = "True"
        Me.JS_iData1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_iData1.Location = New System.Drawing.Point(0, 267)
        Me.JS_iData1.Name = "JS_iData1"
        Me.JS_iData1.Size = New System.Drawing.Size(506, 50)
        Me.JS_iData1.TabIndex = 4
        Me.JS_iData1.Text1 = "Quản trị"
        Me.JS_iData1.Text2 = "Tài chính"
        Me.JS_iData1.TextTitle = "Lớp dữ liệu"
        Me.JS_iData1.Value = 0
        '
        'JS_Option31
        '
        Me.JS_Option31.BackColor = System.Drawing.Color.Transparent
        Me.JS_Option31.BorderColor = System.Drawing.Color.Teal
        Me.JS_Option31.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.JS_Option31.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Option31.Enable1 = True
        Me.JS_Option31.Enable2 = True
        Me.JS_Option31.Enable3 = True
        Me.JS_Option31.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_Option31.Location = New System.Drawing.Point(0, 217)
        Me.JS_Option31.Name = "JS_Option31"
        Me.JS_Option31.Size = New System.Drawing.Size(506, 50)
        Me.JS_Option31.TabIndex = 3
        Me.JS_Option31.Text1 = "Tài khoản 151/152/153"
        Me.JS_Option31.Text2 = "Tài khoản 155/156/157"
        Me.JS_Option31.Text3 = "Tất cả tài khoản tồn kho"
        Me.JS_Option31.TextTitle = "Cân/vét kho trên tài khoản:"
        Me.JS_Option31.Value = CType(1, Byte)
        '
        'sptOption
        '
        '
        '
        '
        Me.sptOption.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.sptOption.ControlBox.MenuBox.Name = ""
        Me.sptOption.ControlBox.Name = ""
        Me.sptOption.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.sptOption.ControlBox.MenuBox, Me.sptOption.ControlBox.CloseBox})
        Me.sptOption.Controls.Add(Me.SuperTabControlPanel1)
        Me.sptOption.Controls.Add(Me.SuperTabControlPanel2)
        Me.sptOption.Dock = System.Windows.Forms.DockStyle.Top
        Me.sptOption.Location = New System.Drawing.Point(0, 86)
        Me.sptOption.Name = "sptOption"
        Me.sptOption.ReorderTabsEnabled = True
        Me.sptOption.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptOption.SelectedTabIndex = 0
        Me.sptOption.Size = New System.Drawing.Size(506, 131)
        Me.sptOption.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptOption.TabIndex = 2
        Me.sptOption.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tab1, Me.SuperTabItem2})
        Me.sptOption.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.Panel2)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(506, 108)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.tab1
        '
        'Panel2
        '
        Me.Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.Panel2.Controls.Add(Me.chkIsClear)
        Me.Panel2.Controls.Add(Me.chkIsAcct)
        Me.Panel2.Controls.Add(Me.chkIsDelEmpty)
        Me.Panel2.Controls.Add(Me.chk154)
        Me.Panel2.Controls.Add(Me.JS_Label1)
        Me.Panel2.Controls.Add(Me.chkIsII)
        Me.Panel2.Controls.Add(Me.nudCount)
        Me.Panel2.Controls.Add(Me.chkIsScale)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(506, 108)
        Me.Panel2.TabIndex = 10
        Me.Panel2.Value = 0
        '
        'chkIsClear
        '
        Me.chkIsClear.AutoSize = True
        Me.chkIsClear.Location = New System.Drawing.Point(10, 33)
        Me.chkIsClear.LockedEdit = False
        Me.chkIsClear.Name = "chkIsClear"
        Me.chkIsClear.Size = New System.Drawing.Size(189, 18)
        Me.chkIsClear.TabIndex = 1
        Me.chkIsClear.TabStop = False
        Me.chkIsClear.Text = "Tự động vét kho sau khi thực hiện"
        Me.ToolTip1.SetToolTip(Me.chkIsClear, "Sau khi tính giá BQGQ xong, tự tính và vét kho (Vét số tiền khi hết số lượng)")
        Me.chkIsClear.UseVisualStyleBackColor = True
        '
        'chkIsAcct
        '
        Me.chkIsAcct.AutoSize = True
        Me.chkIsAcct.Location = New System.Drawing.Point(282, 56)
        Me.chkIsAcct.LockedEdit = False
        Me.chkIsAcct.Name = "chkIsAcct"
        Me.chkIsAcct.Size = New System.Drawing.Size(199, 18)
        Me.chkIsAcct.TabIndex = 7
        Me.chkIsAcct.TabStop = False
        Me.chkIsAcct.Text = "Tính giá riêng từng tài khoản tồn kho"
        Me.ToolTip1.SetToolTip(Me.chkIsAcct, "Trong trường hợp 1 mã hàng ở nhiều tài khoản")
        Me.chkIsAcct.UseVisualStyleBackColor = True
        '
        'chkIsDelEmpty
        '
        Me.chkIsDelEmpty.AutoSize = True
        Me.chkIsDelEmpty.Checked = True
        Me.chkIsDelEmpty.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsDelEmpty.Location = New System.Drawing.Point(10, 10)
        Me.chkIsDelEmpty.LockedEdit = False
        Me.chkIsDelEmpty.Name = "chkIsDelEmpty"
        Me.chkIsDelEmpty.Size = New System.Drawing.Size(253, 18)
        Me.chkIsDelEmpty.TabIndex = 0
        Me.chkIsDelEmpty.TabStop = False
        Me.chkIsDelEmpty.Text = "Xóa phiếu cân kho (nếu có) trước khi thực hiện"
        Me.ToolTip1.SetToolTip(Me.chkIsDelEmpty, "Xóa phiếu cân kho, vét kho trước khi tính")
        Me.chkIsDelEmpty.UseVisualStyleBackColor = True
        '
        'chk154
        '
        Me.chk154.AutoSize = True
        Me.chk154.Location = New System.Drawing.Point(282, 33)
        Me.chk154.LockedEdit = False
        Me.chk154.Name = "chk154"
        Me.chk154.Size = New System.Drawing.Size(204, 18)
        Me.chk154.TabIndex = 6
        Me.chk154.TabStop = False
        Me.chk154.Text = "Không áp giá phiếu nhập thành phẩm"
        Me.ToolTip1.SetToolTip(Me.chk154, "Áp giá tất cả phiếu nhập nội bộ, trừ các phiếu nhập thành phẩm (Đối ứng 154x)")
        Me.chk154.UseVisualStyleBackColor = True
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(283, 77)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(116, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 8
        Me.JS_Label1.Text = "Số lần thực hiện:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'chkIsII
        '
        Me.chkIsII.AutoSize = True
        Me.chkIsII.Location = New System.Drawing.Point(282, 10)
        Me.chkIsII.LockedEdit = False
        Me.chkIsII.Name = "chkIsII"
        Me.chkIsII.Size = New System.Drawing.Size(166, 18)
        Me.chkIsII.TabIndex = 5
        Me.chkIsII.TabStop = False
        Me.chkIsII.Text = "Áp giá cho phiếu nhập nội bộ"
        Me.ToolTip1.SetToolTip(Me.chkIsII, "Áp giá cho phiếu nhập nội bộ, giúp phiếu nhập này có giá vốn, sẽ rất có ích cho n" & _
                "hững phiếu như: Nhập kiểm kê, nhập lại NVL thừa,...")
        Me.chkIsII.UseVisualStyleBackColor = True
        '
        'nudCount
        '
        Me.nudCount.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudCount.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudCount.FocusColor = System.Drawing.Color.Yellow
        Me.nudCount.Location = New System.Drawing.Point(402, 77)
        Me.nudCount.LockedEdit = False
        Me.nudCount.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudCount.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCount.Name = "nudCount"
        Me.nudCount.Size = New System.Drawing.Size(90, 20)
        Me.nudCount.TabIndex = 9
        Me.nudCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudCount.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudCount, "Chạy giá bao nhiêu lần: Thường thì nên chạy giá khoảng 3 lần (Nếu có nghiệp vụ ch" & _
                "uyển kho hoặc lắp ráp, phân rã)")
        Me.nudCount.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'chkIsScale
        '
        Me.chkIsScale.AutoSize = True
        Me.chkIsScale.Checked = True
        Me.chkIsScale.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsScale.Location = New System.Drawing.Point(10, 56)
        Me.chkIsScale.LockedEdit = False
        Me.chkIsScale.Name = "chkIsScale"
        Me.chkIsScale.Size = New System.Drawing.Size(219, 18)
        Me.chkIsScale.TabIndex = 2
        Me.chkIsScale.TabStop = False
        Me.chkIsScale.Text = "Tự động xử lý cân kho sau khi thực hiện"
        Me.ToolTip1.SetToolTip(Me.chkIsScale, "Sau khi tính giá BQGQ xong, tự tính và tạo phiếu cân kho (cân đối giá trị 1 mặt h" & _
                "àng nếu ở nhiều kho)")
        Me.chkIsScale.UseVisualStyleBackColor = True
        '
        'tab1
        '
        Me.tab1.AttachedControl = Me.SuperTabControlPanel1
        Me.tab1.GlobalItem = False
        Me.tab1.Name = "tab1"
        Me.tab1.Text = "Tùy chọn"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.dgvList)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(506, 108)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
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
        Me.dgvList.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvList.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvList.IsFindAuto = True
        Me.dgvList.IsHideZero = False
        Me.dgvList.IsMenu = False
        Me.dgvList.IsShow = False
        Me.dgvList.IsUsedID = False
        Me.dgvList.Location = New System.Drawing.Point(0, 0)
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.Size = New System.Drawing.Size(506, 108)
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvList.TabIndex = 0
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "TK Cân kho"
        '
        'JS_Option21
        '
        Me.JS_Option21.BackColor = System.Drawing.Color.Transparent
        Me.JS_Option21.BorderColor = System.Drawing.Color.Teal
        Me.JS_Option21.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.JS_Option21.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Option21.Enable1 = True
        Me.JS_Option21.Enable2 = True
        Me.JS_Option21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_Option21.Location = New System.Drawing.Point(0, 36)
        Me.JS_Option21.Name = "JS_Option21"
        Me.JS_Option21.Size = New System.Drawing.Size(506, 50)
        Me.JS_Option21.TabIndex = 1
        Me.JS_Option21.Text1 = "Tính giá chung cho tất cả chi nhánh"
        Me.JS_Option21.Text2 = "Tính giá riêng theo từng chi nhánh"
        Me.JS_Option21.TextTitle = "Chi nhánh"
        Me.JS_Option21.Value = CType(1, Byte)
        '
        'AP_PeriodDate1
        '
        Me.AP_PeriodDate1.BackColor = System.Drawing.Color.Transparent
        Me.AP_PeriodDate1.BorderColor = System.Drawing.Color.SteelBlue
        Me.AP_PeriodDate1.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.AP_PeriodDate1.Date1 = New Date(2012, 12, 6, 0, 0, 0, 0)
        Me.AP_PeriodDate1.Date1Enabled = False
        Me.AP_PeriodDate1.Date2 = New Date(2012, 12, 6, 0, 0, 0, 0)
        Me.AP_PeriodDate1.Date2Enabled = False
        Me.AP_PeriodDate1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_PeriodDate1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AP_PeriodDate1.IsHRM = False
        Me.AP_PeriodDate1.IsRange = True
        Me.AP_PeriodDate1.Location = New System.Drawing.Point(0, 0)
        Me.AP_PeriodDate1.Name = "AP_PeriodDate1"
        Me.AP_PeriodDate1.PeriodEnabled = True
        Me.AP_PeriodDate1.PeriodTitle = "Kỳ kế toán:"
        Me.AP_PeriodDate1.Size = New System.Drawing.Size(506, 36)
        Me.AP_PeriodDate1.TabIndex = 0
        Me.AP_PeriodDate1.Value = CType(0, Byte)
        '
        'IV_frmInventoryAVG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(652, 423)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "IV_frmInventoryAVG"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "Tính giá BQGQ cuối kỳ"
        Me.Panel1.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.sptOption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptOption.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.nudCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_ActionBar1 As Libs.JS_ActionBar
    Friend WithEvents AP_PeriodDate1 As ALL.AP_PeriodDate
    Friend WithEvents JS_iData1 As Libs.JS_iData
    Friend WithEvents JS_Option21 As Libs.JS_Option2
    Friend WithEvents JS_Label1 As Libs.JS_Label
    Friend WithEvents nudCount As Libs.JS_NumericUpDown
    Friend WithEvents chkIsScale As Libs.JS_CheckBox
    Friend WithEvents chkIsDelEmpty As Libs.JS_CheckBox
    Friend WithEvents ProgressBarX1 As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents JS_Panel1 As Libs.JS_Panel
    Friend WithEvents chkIsII As Libs.JS_CheckBox
    Friend WithEvents chk154 As Libs.JS_CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents JS_Option31 As Libs.JS_Option3
    Friend WithEvents chkIsAcct As Libs.JS_CheckBox
    Friend WithEvents chkIsClear As Libs.JS_CheckBox
    Friend WithEvents sptOption As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents Panel2 As Libs.JS_Panel
    Friend WithEvents tab1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvList As Libs.JS_Grid
    Friend WithEvents SuperTabItem2 As DevComponents.DotNetBar.SuperTabItem

End Class
