Imports Cyvotor.Libs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SI_frmSellingItemCZS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SI_frmSellingItemCZS))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.nudVolQty = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudInvQty = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label
        Me.txtColorID = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label
        Me.txtVolUMID = New Cyvotor.Libs.JS_TextBox
        Me.txtInvUMID = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label
        Me.txtItemName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label
        Me.txtItemID = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label
        Me.dgvDetail = New Cyvotor.Libs.JS_GridX
        Me.JS_Panel2 = New Cyvotor.Libs.JS_Panel
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudVolQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInvQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.nudVolQty)
        Me.JS_Panel1.Controls.Add(Me.nudInvQty)
        Me.JS_Panel1.Controls.Add(Me.JS_Label8)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.txtColorID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.txtVolUMID)
        Me.JS_Panel1.Controls.Add(Me.txtInvUMID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.txtItemName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.txtItemID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(5, 5)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(974, 90)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'nudVolQty
        '
        Me.nudVolQty.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudVolQty.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudVolQty.DecimalPlaces = 2
        Me.nudVolQty.Enabled = False
        Me.nudVolQty.FocusColor = System.Drawing.Color.Yellow
        Me.nudVolQty.Location = New System.Drawing.Point(302, 56)
        Me.nudVolQty.LockedEdit = False
        Me.nudVolQty.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudVolQty.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudVolQty.Name = "nudVolQty"
        Me.nudVolQty.Size = New System.Drawing.Size(120, 20)
        Me.nudVolQty.TabIndex = 12
        Me.nudVolQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudVolQty.ThousandsSeparator = True
        '
        'nudInvQty
        '
        Me.nudInvQty.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudInvQty.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudInvQty.DecimalPlaces = 2
        Me.nudInvQty.Enabled = False
        Me.nudInvQty.FocusColor = System.Drawing.Color.Yellow
        Me.nudInvQty.Location = New System.Drawing.Point(94, 56)
        Me.nudInvQty.LockedEdit = False
        Me.nudInvQty.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudInvQty.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudInvQty.Name = "nudInvQty"
        Me.nudInvQty.Size = New System.Drawing.Size(120, 20)
        Me.nudInvQty.TabIndex = 11
        Me.nudInvQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudInvQty.ThousandsSeparator = True
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(220, 56)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 10
        Me.JS_Label8.Text = "Số lượng:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(12, 56)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 9
        Me.JS_Label7.Text = "Số lượng:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'txtColorID
        '
        Me.txtColorID.BackColor = System.Drawing.SystemColors.Window
        Me.txtColorID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtColorID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtColorID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtColorID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtColorID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtColorID.Border.Class = "TextBoxBorder"
        Me.txtColorID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtColorID.Enabled = False
        Me.txtColorID.FocusHighlightEnabled = True
        Me.txtColorID.IsASCII = False
        Me.txtColorID.Location = New System.Drawing.Point(533, 12)
        Me.txtColorID.LockedEdit = False
        Me.txtColorID.Name = "txtColorID"
        Me.txtColorID.PreventEnterBeep = True
        Me.txtColorID.Size = New System.Drawing.Size(120, 20)
        Me.txtColorID.TabIndex = 8
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(430, 12)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(101, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 7
        Me.JS_Label6.Text = "Thích thước (DxR):"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'txtVolUMID
        '
        Me.txtVolUMID.BackColor = System.Drawing.SystemColors.Window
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
        Me.txtVolUMID.Location = New System.Drawing.Point(364, 12)
        Me.txtVolUMID.LockedEdit = False
        Me.txtVolUMID.Name = "txtVolUMID"
        Me.txtVolUMID.PreventEnterBeep = True
        Me.txtVolUMID.Size = New System.Drawing.Size(60, 20)
        Me.txtVolUMID.TabIndex = 6
        '
        'txtInvUMID
        '
        Me.txtInvUMID.BackColor = System.Drawing.SystemColors.Window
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
        Me.txtInvUMID.Location = New System.Drawing.Point(302, 12)
        Me.txtInvUMID.LockedEdit = False
        Me.txtInvUMID.Name = "txtInvUMID"
        Me.txtInvUMID.PreventEnterBeep = True
        Me.txtInvUMID.Size = New System.Drawing.Size(60, 20)
        Me.txtInvUMID.TabIndex = 5
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(220, 12)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 4
        Me.JS_Label5.Text = "Đơn vị tính:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'txtItemName
        '
        Me.txtItemName.BackColor = System.Drawing.SystemColors.Window
        Me.txtItemName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtItemName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemName.Border.Class = "TextBoxBorder"
        Me.txtItemName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtItemName.Enabled = False
        Me.txtItemName.FocusHighlightEnabled = True
        Me.txtItemName.IsASCII = False
        Me.txtItemName.Location = New System.Drawing.Point(94, 34)
        Me.txtItemName.LockedEdit = False
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.PreventEnterBeep = True
        Me.txtItemName.Size = New System.Drawing.Size(559, 20)
        Me.txtItemName.TabIndex = 3
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(12, 34)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 2
        Me.JS_Label4.Text = "Tên sản phẩm:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'txtItemID
        '
        Me.txtItemID.BackColor = System.Drawing.SystemColors.Window
        Me.txtItemID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtItemID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemID.Border.Class = "TextBoxBorder"
        Me.txtItemID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtItemID.Enabled = False
        Me.txtItemID.FocusHighlightEnabled = True
        Me.txtItemID.IsASCII = False
        Me.txtItemID.Location = New System.Drawing.Point(94, 12)
        Me.txtItemID.LockedEdit = False
        Me.txtItemID.Name = "txtItemID"
        Me.txtItemID.PreventEnterBeep = True
        Me.txtItemID.Size = New System.Drawing.Size(120, 20)
        Me.txtItemID.TabIndex = 1
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 12)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 0
        Me.JS_Label3.Text = "Mã sản phẩm:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(5, 95)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(974, 5)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 1
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddEnable = True
        Me.JS_ActionBar1.AddImage = CType(resources.GetObject("JS_ActionBar1.AddImage"), System.Drawing.Image)
        Me.JS_ActionBar1.AddText = "&Thêm"
        Me.JS_ActionBar1.AddVisible = False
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
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = False
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(5, 530)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(974, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 4
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(5, 525)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(974, 5)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 3
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'dgvDetail
        '
        Me.dgvDetail.AllowUserToAddRows = False
        Me.dgvDetail.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Linen
        Me.dgvDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvDetail.AutoColumnsName = True
        Me.dgvDetail.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvDetail.ControlAutoShow = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDetail.DefaultCellStyle = DataGridViewCellStyle6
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
        Me.dgvDetail.IsUseSearchBar = True
        Me.dgvDetail.IsUseSummaryBar = True
        Me.dgvDetail.Location = New System.Drawing.Point(75, 35)
        Me.dgvDetail.LockedEdit = True
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.ShowRowNumber = True
        Me.dgvDetail.Size = New System.Drawing.Size(240, 150)
        Me.dgvDetail.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvDetail.SQLException = ""
        Me.dgvDetail.SQLNoRow = ""
        Me.dgvDetail.SQLOrder = ""
        Me.dgvDetail.SQLResult = ""
        Me.dgvDetail.SQLSelect = ""
        Me.dgvDetail.SQLWhere = ""
        Me.dgvDetail.TabIndex = 0
        '
        'JS_Panel2
        '
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.dgvDetail)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel2.Location = New System.Drawing.Point(5, 100)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(974, 425)
        Me.JS_Panel2.TabIndex = 2
        Me.JS_Panel2.Value = 0
        '
        'SI_frmSellingItemCZS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 561)
        Me.Controls.Add(Me.JS_Panel2)
        Me.Controls.Add(Me.JS_Label2)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Controls.Add(Me.JS_Label1)
        Me.Controls.Add(Me.JS_Panel1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SI_frmSellingItemCZS"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "Dịch vụ gia công kính"
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.nudVolQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInvQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents dgvDetail As Cyvotor.Libs.JS_GridX
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Panel2 As Cyvotor.Libs.JS_Panel
    Friend WithEvents txtVolUMID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtInvUMID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtItemName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtItemID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtColorID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label6 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudVolQty As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudInvQty As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label8 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
End Class
