<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AP_frmReportManager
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AP_frmReportManager))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.dgvList = New Cyvotor.Libs.JS_Grid
        Me.Label1 = New System.Windows.Forms.Label
        Me.dgvDetail = New Cyvotor.Libs.JS_Grid
        Me.Label2 = New System.Windows.Forms.Label
        Me.nudiOrder = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.JS_Panel3 = New Cyvotor.Libs.JS_Panel
        Me.txtCZID = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label
        Me.txtFolderName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label
        Me.btnBrowse = New Cyvotor.Libs.JS_Button
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label
        Me.txtRemarks = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label
        Me.chkIsSource = New Cyvotor.Libs.JS_CheckBox
        Me.txtReportName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.txtReportFile = New Cyvotor.Libs.JS_TextBox
        Me.txtSQL = New Cyvotor.Libs.JS_TextBox
        Me.txtRowID = New Cyvotor.Libs.JS_TextBox
        Me.txtReportID = New Cyvotor.Libs.JS_TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.JS_Fillter1 = New Cyvotor.Libs.JS_Fillter
        Me.Bar1 = New DevComponents.DotNetBar.Bar
        Me.btnReLoad = New DevComponents.DotNetBar.ButtonItem
        Me.btnCaption = New DevComponents.DotNetBar.ButtonItem
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_Panel1.SuspendLayout()
        Me.JS_Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.JS_Fillter1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Linen
        Me.dgvList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvList.AutoColumnsName = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvList.ControlAutoShow = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.Selected
        Me.dgvList.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvList.IsFindAuto = True
        Me.dgvList.IsHideZero = False
        Me.dgvList.IsMenu = True
        Me.dgvList.IsShow = False
        Me.dgvList.IsUsedID = True
        Me.dgvList.Location = New System.Drawing.Point(0, 0)
        Me.dgvList.LockedEdit = False
        Me.dgvList.MultiSelect = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.Size = New System.Drawing.Size(401, 507)
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvList.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(406, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(5, 557)
        Me.Label1.TabIndex = 1
        '
        'dgvDetail
        '
        Me.dgvDetail.AllowUserToAddRows = False
        Me.dgvDetail.AllowUserToDeleteRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Linen
        Me.dgvDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvDetail.AutoColumnsName = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvDetail.ControlAutoShow = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDetail.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDetail.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.Selected
        Me.dgvDetail.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvDetail.IsFindAuto = True
        Me.dgvDetail.IsHideZero = False
        Me.dgvDetail.IsMenu = True
        Me.dgvDetail.IsShow = False
        Me.dgvDetail.IsUsedID = True
        Me.dgvDetail.Location = New System.Drawing.Point(411, 5)
        Me.dgvDetail.LockedEdit = False
        Me.dgvDetail.MultiSelect = False
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.ShowRowNumber = True
        Me.dgvDetail.Size = New System.Drawing.Size(586, 182)
        Me.dgvDetail.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvDetail.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(411, 187)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(586, 5)
        Me.Label2.TabIndex = 3
        '
        'nudiOrder
        '
        Me.nudiOrder.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiOrder.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiOrder.FocusColor = System.Drawing.Color.Yellow
        Me.nudiOrder.Location = New System.Drawing.Point(380, 273)
        Me.nudiOrder.LockedEdit = True
        Me.nudiOrder.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudiOrder.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiOrder.Name = "nudiOrder"
        Me.nudiOrder.Size = New System.Drawing.Size(61, 20)
        Me.nudiOrder.TabIndex = 13
        Me.nudiOrder.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiOrder.ThousandsSeparator = True
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.JS_Panel1.Controls.Add(Me.JS_Panel3)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_Panel1.Location = New System.Drawing.Point(411, 192)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(586, 370)
        Me.JS_Panel1.TabIndex = 4
        Me.JS_Panel1.Value = 0
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddEnable = True
        Me.JS_ActionBar1.AddImage = CType(resources.GetObject("JS_ActionBar1.AddImage"), System.Drawing.Image)
        Me.JS_ActionBar1.AddText = "&Thêm"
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
        Me.JS_ActionBar1.DelVisible = True
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Left
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Right
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(11, 332)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(559, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 1
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'JS_Panel3
        '
        Me.JS_Panel3.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel3.Controls.Add(Me.txtCZID)
        Me.JS_Panel3.Controls.Add(Me.nudiOrder)
        Me.JS_Panel3.Controls.Add(Me.JS_Label6)
        Me.JS_Panel3.Controls.Add(Me.JS_Label5)
        Me.JS_Panel3.Controls.Add(Me.txtFolderName)
        Me.JS_Panel3.Controls.Add(Me.JS_Label4)
        Me.JS_Panel3.Controls.Add(Me.btnBrowse)
        Me.JS_Panel3.Controls.Add(Me.JS_Label3)
        Me.JS_Panel3.Controls.Add(Me.txtRemarks)
        Me.JS_Panel3.Controls.Add(Me.JS_Label2)
        Me.JS_Panel3.Controls.Add(Me.chkIsSource)
        Me.JS_Panel3.Controls.Add(Me.txtReportName)
        Me.JS_Panel3.Controls.Add(Me.JS_Label1)
        Me.JS_Panel3.Controls.Add(Me.txtReportFile)
        Me.JS_Panel3.Controls.Add(Me.txtSQL)
        Me.JS_Panel3.Controls.Add(Me.txtRowID)
        Me.JS_Panel3.Controls.Add(Me.txtReportID)
        Me.JS_Panel3.Location = New System.Drawing.Point(11, 11)
        Me.JS_Panel3.Name = "JS_Panel3"
        Me.JS_Panel3.Size = New System.Drawing.Size(559, 307)
        Me.JS_Panel3.TabIndex = 0
        Me.JS_Panel3.Value = 0
        '
        'txtCZID
        '
        Me.txtCZID.BackColor = System.Drawing.SystemColors.Window
        Me.txtCZID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCZID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtCZID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCZID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCZID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCZID.Border.Class = "TextBoxBorder"
        Me.txtCZID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCZID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCZID.FocusHighlightEnabled = True
        Me.txtCZID.IsASCII = False
        Me.txtCZID.Location = New System.Drawing.Point(268, 273)
        Me.txtCZID.LockedEdit = True
        Me.txtCZID.Name = "txtCZID"
        Me.txtCZID.PreventEnterBeep = True
        Me.txtCZID.Size = New System.Drawing.Size(60, 20)
        Me.txtCZID.TabIndex = 11
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(334, 273)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(44, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 12
        Me.JS_Label6.Text = "Thứ tự:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(12, 53)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(81, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 4
        Me.JS_Label5.Text = "Truy vấn:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'txtFolderName
        '
        Me.txtFolderName.BackColor = System.Drawing.SystemColors.Window
        Me.txtFolderName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFolderName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtFolderName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFolderName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFolderName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFolderName.Border.Class = "TextBoxBorder"
        Me.txtFolderName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFolderName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFolderName.FocusHighlightEnabled = True
        Me.txtFolderName.IsASCII = False
        Me.txtFolderName.Location = New System.Drawing.Point(95, 273)
        Me.txtFolderName.LockedEdit = True
        Me.txtFolderName.Name = "txtFolderName"
        Me.txtFolderName.PreventEnterBeep = True
        Me.txtFolderName.Size = New System.Drawing.Size(60, 20)
        Me.txtFolderName.TabIndex = 10
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(12, 273)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(81, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 9
        Me.JS_Label4.Text = "Thư mục con:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnBrowse.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnBrowse.Location = New System.Drawing.Point(527, 251)
        Me.btnBrowse.LockedEdit = True
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(20, 20)
        Me.btnBrowse.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnBrowse.TabIndex = 8
        Me.btnBrowse.Tag2 = Nothing
        Me.btnBrowse.Text = "..."
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 251)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(81, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 6
        Me.JS_Label3.Text = "Đường dẫn:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'txtRemarks
        '
        Me.txtRemarks.BackColor = System.Drawing.SystemColors.Window
        Me.txtRemarks.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRemarks.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtRemarks.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRemarks.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRemarks.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRemarks.Border.Class = "TextBoxBorder"
        Me.txtRemarks.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRemarks.FocusHighlightEnabled = True
        Me.txtRemarks.IsASCII = False
        Me.txtRemarks.Location = New System.Drawing.Point(95, 32)
        Me.txtRemarks.LockedEdit = True
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.PreventEnterBeep = True
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRemarks.Size = New System.Drawing.Size(452, 20)
        Me.txtRemarks.TabIndex = 3
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(81, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 2
        Me.JS_Label2.Text = "Mô tả:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'chkIsSource
        '
        Me.chkIsSource.Checked = True
        Me.chkIsSource.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsSource.Enabled = False
        Me.chkIsSource.Location = New System.Drawing.Point(449, 272)
        Me.chkIsSource.LockedEdit = False
        Me.chkIsSource.Name = "chkIsSource"
        Me.chkIsSource.Size = New System.Drawing.Size(98, 23)
        Me.chkIsSource.TabIndex = 14
        Me.chkIsSource.TabStop = False
        Me.chkIsSource.Text = "Lưu lên Server"
        '
        'txtReportName
        '
        Me.txtReportName.BackColor = System.Drawing.SystemColors.Window
        Me.txtReportName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtReportName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtReportName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtReportName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtReportName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtReportName.Border.Class = "TextBoxBorder"
        Me.txtReportName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtReportName.FocusHighlightEnabled = True
        Me.txtReportName.IsASCII = False
        Me.txtReportName.Location = New System.Drawing.Point(95, 10)
        Me.txtReportName.LockedEdit = True
        Me.txtReportName.Name = "txtReportName"
        Me.txtReportName.PreventEnterBeep = True
        Me.txtReportName.Size = New System.Drawing.Size(452, 20)
        Me.txtReportName.TabIndex = 1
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
        Me.JS_Label1.Size = New System.Drawing.Size(81, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Tên báo cáo:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'txtReportFile
        '
        Me.txtReportFile.BackColor = System.Drawing.SystemColors.Window
        Me.txtReportFile.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtReportFile.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtReportFile.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtReportFile.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtReportFile.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtReportFile.Border.Class = "TextBoxBorder"
        Me.txtReportFile.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtReportFile.Enabled = False
        Me.txtReportFile.FocusHighlightEnabled = True
        Me.txtReportFile.IsASCII = False
        Me.txtReportFile.Location = New System.Drawing.Point(95, 251)
        Me.txtReportFile.LockedEdit = True
        Me.txtReportFile.Name = "txtReportFile"
        Me.txtReportFile.PreventEnterBeep = True
        Me.txtReportFile.Size = New System.Drawing.Size(430, 20)
        Me.txtReportFile.TabIndex = 7
        '
        'txtSQL
        '
        Me.txtSQL.BackColor = System.Drawing.SystemColors.Window
        Me.txtSQL.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSQL.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtSQL.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSQL.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSQL.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSQL.Border.Class = "TextBoxBorder"
        Me.txtSQL.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSQL.FocusHighlightEnabled = True
        Me.txtSQL.IsASCII = False
        Me.txtSQL.Location = New System.Drawing.Point(95, 53)
        Me.txtSQL.LockedEdit = True
        Me.txtSQL.Multiline = True
        Me.txtSQL.Name = "txtSQL"
        Me.txtSQL.PreventEnterBeep = True
        Me.txtSQL.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSQL.Size = New System.Drawing.Size(452, 192)
        Me.txtSQL.TabIndex = 5
        '
        'txtRowID
        '
        Me.txtRowID.BackColor = System.Drawing.SystemColors.Window
        Me.txtRowID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRowID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtRowID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRowID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRowID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRowID.Border.Class = "TextBoxBorder"
        Me.txtRowID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRowID.Enabled = False
        Me.txtRowID.FocusHighlightEnabled = True
        Me.txtRowID.IsASCII = False
        Me.txtRowID.Location = New System.Drawing.Point(118, 99)
        Me.txtRowID.LockedEdit = False
        Me.txtRowID.Name = "txtRowID"
        Me.txtRowID.PreventEnterBeep = True
        Me.txtRowID.Size = New System.Drawing.Size(407, 20)
        Me.txtRowID.TabIndex = 16
        '
        'txtReportID
        '
        Me.txtReportID.BackColor = System.Drawing.SystemColors.Window
        Me.txtReportID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtReportID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtReportID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtReportID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtReportID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtReportID.Border.Class = "TextBoxBorder"
        Me.txtReportID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtReportID.Enabled = False
        Me.txtReportID.FocusHighlightEnabled = True
        Me.txtReportID.IsASCII = False
        Me.txtReportID.Location = New System.Drawing.Point(161, 273)
        Me.txtReportID.LockedEdit = False
        Me.txtReportID.Name = "txtReportID"
        Me.txtReportID.PreventEnterBeep = True
        Me.txtReportID.Size = New System.Drawing.Size(101, 20)
        Me.txtReportID.TabIndex = 15
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.JS_Fillter1)
        Me.Panel1.Controls.Add(Me.Bar1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(401, 557)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.dgvList)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 50)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(401, 507)
        Me.Panel2.TabIndex = 3
        '
        'JS_Fillter1
        '
        Me.JS_Fillter1.AllowUserToAddRows = False
        Me.JS_Fillter1.AllowUserToDeleteRows = False
        Me.JS_Fillter1.AllowUserToResizeColumns = False
        Me.JS_Fillter1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Linen
        Me.JS_Fillter1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.JS_Fillter1.AutoColumnsName = True
        Me.JS_Fillter1.BindSource = Nothing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.JS_Fillter1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.JS_Fillter1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.JS_Fillter1.ColumnHeadersVisible = False
        Me.JS_Fillter1.ControlAutoShow = True
        Me.JS_Fillter1.DataGrid = Nothing
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.JS_Fillter1.DefaultCellStyle = DataGridViewCellStyle10
        Me.JS_Fillter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Fillter1.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.Selected
        Me.JS_Fillter1.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.JS_Fillter1.IsFillter = False
        Me.JS_Fillter1.IsFindAuto = True
        Me.JS_Fillter1.IsHideZero = False
        Me.JS_Fillter1.IsMenu = False
        Me.JS_Fillter1.IsShow = False
        Me.JS_Fillter1.IsUsedID = True
        Me.JS_Fillter1.Location = New System.Drawing.Point(0, 26)
        Me.JS_Fillter1.LockedEdit = False
        Me.JS_Fillter1.MultiSelect = False
        Me.JS_Fillter1.Name = "JS_Fillter1"
        Me.JS_Fillter1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.JS_Fillter1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.JS_Fillter1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.JS_Fillter1.ShowRowNumber = False
        Me.JS_Fillter1.Size = New System.Drawing.Size(401, 24)
        Me.JS_Fillter1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.JS_Fillter1.TabIndex = 0
        '
        'Bar1
        '
        Me.Bar1.AccessibleDescription = "Bar1 (Bar1)"
        Me.Bar1.AccessibleName = "Bar1"
        Me.Bar1.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.Bar1.AntiAlias = True
        Me.Bar1.BarType = DevComponents.DotNetBar.eBarType.ToolBar
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bar1.DockSide = DevComponents.DotNetBar.eDockSide.Top
        Me.Bar1.DockTabStripHeight = 20
        Me.Bar1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnReLoad, Me.btnCaption})
        Me.Bar1.Location = New System.Drawing.Point(0, 0)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(401, 26)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Bar1.TabIndex = 1
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "Bar1"
        '
        'btnReLoad
        '
        Me.btnReLoad.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnReLoad.Name = "btnReLoad"
        Me.btnReLoad.Symbol = ChrW(&HF021)
        Me.btnReLoad.SymbolColor = System.Drawing.Color.CornflowerBlue
        Me.btnReLoad.SymbolSize = 13.0!
        Me.btnReLoad.Text = "ReLoad"
        '
        'btnCaption
        '
        Me.btnCaption.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnCaption.Name = "btnCaption"
        Me.btnCaption.Symbol = ChrW(&HF079)
        Me.btnCaption.SymbolColor = System.Drawing.Color.CornflowerBlue
        Me.btnCaption.SymbolSize = 13.0!
        Me.btnCaption.Text = "Caption"
        '
        'AP_frmReportManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1002, 567)
        Me.Controls.Add(Me.dgvDetail)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.JS_Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "AP_frmReportManager"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "Quản lý mẫu báo cáo"
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiOrder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.JS_Fillter1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvList As Libs.JS_Grid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgvDetail As Libs.JS_Grid
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudiOrder As Libs.JS_NumericUpDown
    Friend WithEvents JS_Panel1 As Libs.JS_Panel
    Friend WithEvents JS_Label6 As Libs.JS_Label
    Friend WithEvents txtSQL As Libs.JS_TextBox
    Friend WithEvents JS_Label5 As Libs.JS_Label
    Friend WithEvents txtFolderName As Libs.JS_TextBox
    Friend WithEvents JS_Label4 As Libs.JS_Label
    Friend WithEvents btnBrowse As Libs.JS_Button
    Friend WithEvents JS_Label3 As Libs.JS_Label
    Friend WithEvents txtRemarks As Libs.JS_TextBox
    Friend WithEvents JS_Label2 As Libs.JS_Label
    Friend WithEvents chkIsSource As Libs.JS_CheckBox
    Friend WithEvents txtReportName As Libs.JS_TextBox
    Friend WithEvents JS_Label1 As Libs.JS_Label
    Friend WithEvents txtReportFile As Libs.JS_TextBox
    Friend WithEvents JS_Panel3 As Libs.JS_Panel
    Friend WithEvents txtCZID As Libs.JS_TextBox
    Friend WithEvents JS_ActionBar1 As Libs.JS_ActionBar
    Friend WithEvents txtRowID As Libs.JS_TextBox
    Friend WithEvents txtReportID As Libs.JS_TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents btnReLoad As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCaption As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents JS_Fillter1 As Libs.JS_Fillter
End Class
