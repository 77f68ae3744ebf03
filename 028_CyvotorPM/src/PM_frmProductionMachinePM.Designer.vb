<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PM_frmProductionMachinePM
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.btnTool = New Cyvotor.Libs.JS_Button()
        Me.btnSumF = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSumM = New DevComponents.DotNetBar.ButtonItem()
        Me.txtFactoryID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.txtStageID = New Cyvotor.Libs.JS_TextBox()
        Me.txtObjectID = New Cyvotor.Libs.JS_TextBox()
        Me.txtBranchID = New Cyvotor.Libs.JS_TextBox()
        Me.btnCancel = New Cyvotor.Libs.JS_Button()
        Me.btnOK = New Cyvotor.Libs.JS_Button()
        Me.btnM = New Cyvotor.Libs.JS_Button()
        Me.btnF = New Cyvotor.Libs.JS_Button()
        Me.btnPM = New Cyvotor.Libs.JS_Button()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvPM = New Cyvotor.Libs.JS_GridX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.dgvF = New Cyvotor.Libs.JS_GridX()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.dgvM = New Cyvotor.Libs.JS_GridX()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.dgvPM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgvF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.dgvM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.btnTool)
        Me.JS_Panel1.Controls.Add(Me.txtFactoryID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.txtStageID)
        Me.JS_Panel1.Controls.Add(Me.txtObjectID)
        Me.JS_Panel1.Controls.Add(Me.txtBranchID)
        Me.JS_Panel1.Controls.Add(Me.btnCancel)
        Me.JS_Panel1.Controls.Add(Me.btnOK)
        Me.JS_Panel1.Controls.Add(Me.btnM)
        Me.JS_Panel1.Controls.Add(Me.btnF)
        Me.JS_Panel1.Controls.Add(Me.btnPM)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(3, 3)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(1278, 44)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'btnTool
        '
        Me.btnTool.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnTool.AutoExpandOnClick = True
        Me.btnTool.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnTool.Location = New System.Drawing.Point(981, 12)
        Me.btnTool.LockedEdit = False
        Me.btnTool.Name = "btnTool"
        Me.btnTool.Size = New System.Drawing.Size(13, 20)
        Me.btnTool.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.btnTool.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnSumF, Me.btnSumM})
        Me.btnTool.TabIndex = 11
        Me.btnTool.Tag2 = Nothing
        '
        'btnSumF
        '
        Me.btnSumF.GlobalItem = False
        Me.btnSumF.Name = "btnSumF"
        Me.btnSumF.Symbol = ChrW(&HF00B)
        Me.btnSumF.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnSumF.SymbolSize = 12.0!
        Me.btnSumF.Text = "Xem Tổng cộng số lượng Sản phẩm"
        '
        'btnSumM
        '
        Me.btnSumM.BeginGroup = True
        Me.btnSumM.GlobalItem = False
        Me.btnSumM.Name = "btnSumM"
        Me.btnSumM.Symbol = ChrW(&HF00B)
        Me.btnSumM.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnSumM.SymbolSize = 12.0!
        Me.btnSumM.Text = "Xem Tổng cộng số lượng Nguyên liệu"
        '
        'txtFactoryID
        '
        Me.txtFactoryID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtFactoryID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFactoryID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtFactoryID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFactoryID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFactoryID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFactoryID.Border.Class = "TextBoxBorder"
        Me.txtFactoryID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFactoryID.Enabled = False
        '
        '
        '
        Me.txtFactoryID.FocusHighlightEnabled = True
        Me.txtFactoryID.IsASCII = False
        Me.txtFactoryID.Location = New System.Drawing.Point(429, 12)
        Me.txtFactoryID.LockedEdit = False
        Me.txtFactoryID.Name = "txtFactoryID"
        '
        '
        '
        Me.txtFactoryID.PreventEnterBeep = True
        Me.txtFactoryID.Size = New System.Drawing.Size(95, 20)
        Me.txtFactoryID.TabIndex = 5
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(357, 12)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 4
        Me.JS_Label4.Text = "Phân xưởng:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'txtStageID
        '
        Me.txtStageID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtStageID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtStageID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtStageID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtStageID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtStageID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtStageID.Border.Class = "TextBoxBorder"
        Me.txtStageID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtStageID.Enabled = False
        '
        '
        '
        Me.txtStageID.FocusHighlightEnabled = True
        Me.txtStageID.IsASCII = False
        Me.txtStageID.Location = New System.Drawing.Point(595, 12)
        Me.txtStageID.LockedEdit = False
        Me.txtStageID.Name = "txtStageID"
        '
        '
        '
        Me.txtStageID.PreventEnterBeep = True
        Me.txtStageID.Size = New System.Drawing.Size(100, 20)
        Me.txtStageID.TabIndex = 7
        '
        'txtObjectID
        '
        Me.txtObjectID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtObjectID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtObjectID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtObjectID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtObjectID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtObjectID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtObjectID.Border.Class = "TextBoxBorder"
        Me.txtObjectID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtObjectID.Enabled = False
        '
        '
        '
        Me.txtObjectID.FocusHighlightEnabled = True
        Me.txtObjectID.IsASCII = False
        Me.txtObjectID.Location = New System.Drawing.Point(251, 12)
        Me.txtObjectID.LockedEdit = False
        Me.txtObjectID.Name = "txtObjectID"
        '
        '
        '
        Me.txtObjectID.PreventEnterBeep = True
        Me.txtObjectID.Size = New System.Drawing.Size(100, 20)
        Me.txtObjectID.TabIndex = 3
        '
        'txtBranchID
        '
        Me.txtBranchID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtBranchID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBranchID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtBranchID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBranchID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBranchID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBranchID.Border.Class = "TextBoxBorder"
        Me.txtBranchID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBranchID.Enabled = False
        '
        '
        '
        Me.txtBranchID.FocusHighlightEnabled = True
        Me.txtBranchID.IsASCII = False
        Me.txtBranchID.Location = New System.Drawing.Point(79, 12)
        Me.txtBranchID.LockedEdit = False
        Me.txtBranchID.Name = "txtBranchID"
        '
        '
        '
        Me.txtBranchID.PreventEnterBeep = True
        Me.txtBranchID.Size = New System.Drawing.Size(100, 20)
        Me.txtBranchID.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnCancel.Location = New System.Drawing.Point(1188, 12)
        Me.btnCancel.LockedEdit = False
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 20)
        Me.btnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCancel.Symbol = ChrW(&HF015)
        Me.btnCancel.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCancel.SymbolSize = 12.0!
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Tag2 = Nothing
        Me.btnCancel.Text = "Đóng"
        Me.btnCancel.Tooltip = "Danh sách NL"
        '
        'btnOK
        '
        Me.btnOK.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnOK.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnOK.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.btnOK.Location = New System.Drawing.Point(1000, 12)
        Me.btnOK.LockedEdit = False
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 20)
        Me.btnOK.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnOK.Symbol = ChrW(&HF00C)
        Me.btnOK.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnOK.SymbolSize = 12.0!
        Me.btnOK.TabIndex = 12
        Me.btnOK.Tag2 = Nothing
        Me.btnOK.Text = "4. Chọn"
        Me.btnOK.Tooltip = "Danh sách NL"
        '
        'btnM
        '
        Me.btnM.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnM.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnM.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.btnM.Location = New System.Drawing.Point(881, 12)
        Me.btnM.LockedEdit = False
        Me.btnM.Name = "btnM"
        Me.btnM.Size = New System.Drawing.Size(99, 20)
        Me.btnM.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnM.Symbol = ChrW(&HF061)
        Me.btnM.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnM.SymbolSize = 12.0!
        Me.btnM.TabIndex = 10
        Me.btnM.Tag2 = Nothing
        Me.btnM.Text = "3. Nguyên Liệu"
        Me.btnM.Tooltip = "Danh sách NL"
        '
        'btnF
        '
        Me.btnF.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnF.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnF.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.btnF.Location = New System.Drawing.Point(788, 12)
        Me.btnF.LockedEdit = False
        Me.btnF.Name = "btnF"
        Me.btnF.Size = New System.Drawing.Size(87, 20)
        Me.btnF.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnF.Symbol = ChrW(&HF061)
        Me.btnF.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnF.SymbolSize = 12.0!
        Me.btnF.TabIndex = 9
        Me.btnF.Tag2 = Nothing
        Me.btnF.Text = "2. Sản phẩm"
        Me.btnF.Tooltip = "Danh sách SP"
        '
        'btnPM
        '
        Me.btnPM.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPM.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnPM.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.btnPM.Location = New System.Drawing.Point(703, 12)
        Me.btnPM.LockedEdit = False
        Me.btnPM.Name = "btnPM"
        Me.btnPM.Size = New System.Drawing.Size(81, 20)
        Me.btnPM.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnPM.Symbol = ChrW(&HF061)
        Me.btnPM.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPM.SymbolSize = 12.0!
        Me.btnPM.TabIndex = 8
        Me.btnPM.Tag2 = Nothing
        Me.btnPM.Text = "1. Lệnh SX"
        Me.btnPM.Tooltip = "Đọc danh sách LSX"
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(14, 12)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(63, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 0
        Me.JS_Label3.Text = "Chi nhánh:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(530, 12)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(63, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 6
        Me.JS_Label2.Text = "Công đoạn:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(186, 12)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(63, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 2
        Me.JS_Label1.Text = "Đối tượng:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(3, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1278, 5)
        Me.Label1.TabIndex = 1
        '
        'dgvPM
        '
        Me.dgvPM.AllowUserToAddRows = False
        Me.dgvPM.AllowUserToDeleteRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Linen
        Me.dgvPM.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvPM.AutoColumnsName = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPM.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvPM.ControlAutoShow = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPM.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvPM.EnabledTop = True
        Me.dgvPM.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvPM.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvPM.IsFindAuto = True
        Me.dgvPM.IsHideZero = True
        Me.dgvPM.IsMenu = True
        Me.dgvPM.IsSearchBarEnable = True
        Me.dgvPM.IsShow = False
        Me.dgvPM.IsUseAdvMenu = False
        Me.dgvPM.IsUsedID = False
        Me.dgvPM.IsUseSearchBar = True
        Me.dgvPM.IsUseSummaryBar = True
        Me.dgvPM.Location = New System.Drawing.Point(44, 43)
        Me.dgvPM.LockedEdit = False
        Me.dgvPM.Name = "dgvPM"
        Me.dgvPM.ShowRowNumber = True
        Me.dgvPM.Size = New System.Drawing.Size(160, 84)
        Me.dgvPM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvPM.SQLException = ""
        Me.dgvPM.SQLNoRow = ""
        Me.dgvPM.SQLOrder = ""
        Me.dgvPM.SQLResult = ""
        Me.dgvPM.SQLSelect = ""
        Me.dgvPM.SQLWhere = ""
        Me.dgvPM.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvPM)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(3, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(453, 506)
        Me.Panel1.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label2.Location = New System.Drawing.Point(456, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(5, 506)
        Me.Label2.TabIndex = 4
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.dgvF)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(461, 52)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(820, 239)
        Me.Panel2.TabIndex = 5
        '
        'dgvF
        '
        Me.dgvF.AllowUserToAddRows = False
        Me.dgvF.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Linen
        Me.dgvF.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvF.AutoColumnsName = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvF.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvF.ControlAutoShow = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvF.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvF.EnabledTop = True
        Me.dgvF.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvF.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvF.IsFindAuto = True
        Me.dgvF.IsHideZero = True
        Me.dgvF.IsMenu = True
        Me.dgvF.IsSearchBarEnable = True
        Me.dgvF.IsShow = False
        Me.dgvF.IsUseAdvMenu = False
        Me.dgvF.IsUsedID = False
        Me.dgvF.IsUseSearchBar = True
        Me.dgvF.IsUseSummaryBar = True
        Me.dgvF.Location = New System.Drawing.Point(44, 43)
        Me.dgvF.LockedEdit = False
        Me.dgvF.Name = "dgvF"
        Me.dgvF.ShowRowNumber = True
        Me.dgvF.Size = New System.Drawing.Size(160, 84)
        Me.dgvF.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvF.SQLException = ""
        Me.dgvF.SQLNoRow = ""
        Me.dgvF.SQLOrder = ""
        Me.dgvF.SQLResult = ""
        Me.dgvF.SQLSelect = ""
        Me.dgvF.SQLWhere = ""
        Me.dgvF.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Location = New System.Drawing.Point(461, 291)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(820, 5)
        Me.Label3.TabIndex = 6
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.dgvM)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(461, 296)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(820, 262)
        Me.Panel3.TabIndex = 7
        '
        'dgvM
        '
        Me.dgvM.AllowUserToAddRows = False
        Me.dgvM.AllowUserToDeleteRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Linen
        Me.dgvM.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvM.AutoColumnsName = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvM.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvM.ControlAutoShow = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvM.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgvM.EnabledTop = True
        Me.dgvM.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvM.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvM.IsFindAuto = True
        Me.dgvM.IsHideZero = True
        Me.dgvM.IsMenu = True
        Me.dgvM.IsSearchBarEnable = True
        Me.dgvM.IsShow = False
        Me.dgvM.IsUseAdvMenu = False
        Me.dgvM.IsUsedID = False
        Me.dgvM.IsUseSearchBar = True
        Me.dgvM.IsUseSummaryBar = True
        Me.dgvM.Location = New System.Drawing.Point(44, 43)
        Me.dgvM.LockedEdit = False
        Me.dgvM.Name = "dgvM"
        Me.dgvM.ShowRowNumber = True
        Me.dgvM.Size = New System.Drawing.Size(160, 84)
        Me.dgvM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvM.SQLException = ""
        Me.dgvM.SQLNoRow = ""
        Me.dgvM.SQLOrder = ""
        Me.dgvM.SQLResult = ""
        Me.dgvM.SQLSelect = ""
        Me.dgvM.SQLWhere = ""
        Me.dgvM.TabIndex = 2
        '
        'PM_frmProductionMachinePM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1284, 561)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_Panel1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PM_frmProductionMachinePM"
        Me.Text = "Chọn LSX để xếp lịch"
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.dgvPM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.dgvF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.dgvM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgvPM As Cyvotor.Libs.JS_GridX
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents dgvF As Cyvotor.Libs.JS_GridX
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents dgvM As Cyvotor.Libs.JS_GridX
    Friend WithEvents btnM As Cyvotor.Libs.JS_Button
    Friend WithEvents btnF As Cyvotor.Libs.JS_Button
    Friend WithEvents btnPM As Cyvotor.Libs.JS_Button
    Friend WithEvents btnCancel As Cyvotor.Libs.JS_Button
    Friend WithEvents btnOK As Cyvotor.Libs.JS_Button
    Friend WithEvents txtStageID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtObjectID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtBranchID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtFactoryID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnTool As Cyvotor.Libs.JS_Button
    Friend WithEvents btnSumM As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSumF As DevComponents.DotNetBar.ButtonItem
End Class
