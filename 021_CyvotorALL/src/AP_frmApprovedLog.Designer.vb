<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AP_frmApprovedLog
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AP_frmApprovedLog))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.txtStatusName = New Cyvotor.Libs.JS_TextBox()
        Me.txtRemarks = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.btnClose = New Cyvotor.Libs.JS_Button()
        Me.btnRL = New Cyvotor.Libs.JS_Button()
        Me.cmbTransID = New Cyvotor.Libs.JS_ComboEx()
        Me.txtTransName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.txtUserName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.btnAP = New Cyvotor.Libs.JS_Button()
        Me.txtDocumentID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.dgvList = New Cyvotor.Libs.JS_Grid()
        Me.nudiLevel = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.nudiLevelSave = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label()
        Me.nudMaxAmount = New Cyvotor.Libs.JS_NumericUpDown()
        Me.chkIsOver = New Cyvotor.Libs.JS_CheckBox()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiLevelSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMaxAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.chkIsOver)
        Me.JS_Panel1.Controls.Add(Me.nudMaxAmount)
        Me.JS_Panel1.Controls.Add(Me.JS_Label8)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.nudiLevelSave)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.nudiLevel)
        Me.JS_Panel1.Controls.Add(Me.txtStatusName)
        Me.JS_Panel1.Controls.Add(Me.txtRemarks)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.btnClose)
        Me.JS_Panel1.Controls.Add(Me.btnRL)
        Me.JS_Panel1.Controls.Add(Me.cmbTransID)
        Me.JS_Panel1.Controls.Add(Me.txtTransName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.txtUserName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.btnAP)
        Me.JS_Panel1.Controls.Add(Me.txtDocumentID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(3, 3)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(629, 110)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'txtStatusName
        '
        Me.txtStatusName.BackColor = System.Drawing.SystemColors.Window
        Me.txtStatusName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtStatusName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtStatusName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtStatusName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtStatusName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtStatusName.Border.Class = "TextBoxBorder"
        Me.txtStatusName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtStatusName.Enabled = False
        Me.txtStatusName.FocusHighlightEnabled = True
        Me.txtStatusName.IsASCII = False
        Me.txtStatusName.Location = New System.Drawing.Point(209, 34)
        Me.txtStatusName.LockedEdit = False
        Me.txtStatusName.Name = "txtStatusName"
        Me.txtStatusName.PreventEnterBeep = True
        Me.txtStatusName.Size = New System.Drawing.Size(137, 20)
        Me.txtStatusName.TabIndex = 5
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
        Me.txtRemarks.Location = New System.Drawing.Point(87, 78)
        Me.txtRemarks.LockedEdit = False
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.PreventEnterBeep = True
        Me.txtRemarks.Size = New System.Drawing.Size(259, 20)
        Me.txtRemarks.TabIndex = 9
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(14, 78)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(70, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 8
        Me.JS_Label5.Text = "Ghi chú"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'btnClose
        '
        Me.btnClose.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnClose.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnClose.Location = New System.Drawing.Point(535, 78)
        Me.btnClose.LockedEdit = False
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 20)
        Me.btnClose.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnClose.Symbol = ChrW(&HF015)
        Me.btnClose.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnClose.SymbolSize = 14.0!
        Me.btnClose.TabIndex = 12
        Me.btnClose.Tag2 = Nothing
        Me.btnClose.Text = "Đó&ng"
        Me.btnClose.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'btnRL
        '
        Me.btnRL.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRL.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnRL.Location = New System.Drawing.Point(535, 45)
        Me.btnRL.LockedEdit = False
        Me.btnRL.Name = "btnRL"
        Me.btnRL.Size = New System.Drawing.Size(80, 20)
        Me.btnRL.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnRL.Symbol = ChrW(&HF00D)
        Me.btnRL.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnRL.SymbolSize = 14.0!
        Me.btnRL.TabIndex = 11
        Me.btnRL.Tag2 = Nothing
        Me.btnRL.Text = "Hủy Duyệt"
        Me.btnRL.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'cmbTransID
        '
        Me.cmbTransID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTransID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbTransID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbTransID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbTransID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbTransID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbTransID.Border.Class = "TextBoxBorder"
        Me.cmbTransID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbTransID.Cached = Nothing
        Me.cmbTransID.CacheID = Nothing
        Me.cmbTransID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbTransID.ColumnHeadersVisible = True
        Me.cmbTransID.ColumnShow = CType(2, Byte)
        Me.cmbTransID.Enabled = False
        Me.cmbTransID.FillterVisible = False
        Me.cmbTransID.FocusHighlightEnabled = True
        Me.cmbTransID.iAllow = CType(0, Byte)
        Me.cmbTransID.iOption = CType(0, Byte)
        Me.cmbTransID.IsASCII = True
        Me.cmbTransID.IsEmbed = False
        Me.cmbTransID.IsUseSP = False
        Me.cmbTransID.Location = New System.Drawing.Point(87, 12)
        Me.cmbTransID.LockedEdit = False
        Me.cmbTransID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbTransID.Name = "cmbTransID"
        Me.cmbTransID.PreventEnterBeep = True
        Me.cmbTransID.RowHeadersVisible = True
        Me.cmbTransID.SelectedIndex = -1
        Me.cmbTransID.SelectedValue = ""
        Me.cmbTransID.Size = New System.Drawing.Size(57, 20)
        Me.cmbTransID.SQLSearchID = Nothing
        Me.cmbTransID.SQLTableName = ""
        Me.cmbTransID.SQLValueMember = Nothing
        Me.cmbTransID.TabIndex = 1
        '
        'txtTransName
        '
        Me.txtTransName.BackColor = System.Drawing.SystemColors.Window
        Me.txtTransName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTransName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtTransName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTransName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTransName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTransName.Border.Class = "TextBoxBorder"
        Me.txtTransName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTransName.Enabled = False
        Me.txtTransName.FocusHighlightEnabled = True
        Me.txtTransName.IsASCII = False
        Me.txtTransName.Location = New System.Drawing.Point(147, 12)
        Me.txtTransName.LockedEdit = False
        Me.txtTransName.Name = "txtTransName"
        Me.txtTransName.PreventEnterBeep = True
        Me.txtTransName.Size = New System.Drawing.Size(199, 20)
        Me.txtTransName.TabIndex = 2
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(14, 12)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(70, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 0
        Me.JS_Label4.Text = "Nghiệp vụ:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'txtUserName
        '
        Me.txtUserName.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtUserName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtUserName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtUserName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtUserName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtUserName.Border.Class = "TextBoxBorder"
        Me.txtUserName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtUserName.Enabled = False
        Me.txtUserName.FocusHighlightEnabled = True
        Me.txtUserName.IsASCII = False
        Me.txtUserName.Location = New System.Drawing.Point(87, 56)
        Me.txtUserName.LockedEdit = False
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.PreventEnterBeep = True
        Me.txtUserName.Size = New System.Drawing.Size(259, 20)
        Me.txtUserName.TabIndex = 7
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(14, 56)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(70, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 6
        Me.JS_Label3.Text = "Người dùng:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'btnAP
        '
        Me.btnAP.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAP.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnAP.Location = New System.Drawing.Point(535, 12)
        Me.btnAP.LockedEdit = False
        Me.btnAP.Name = "btnAP"
        Me.btnAP.Size = New System.Drawing.Size(80, 20)
        Me.btnAP.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnAP.Symbol = ChrW(&HF00C)
        Me.btnAP.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAP.SymbolSize = 14.0!
        Me.btnAP.TabIndex = 10
        Me.btnAP.Tag2 = Nothing
        Me.btnAP.Text = "Duyệt"
        Me.btnAP.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'txtDocumentID
        '
        Me.txtDocumentID.BackColor = System.Drawing.SystemColors.Window
        Me.txtDocumentID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDocumentID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.Class = "TextBoxBorder"
        Me.txtDocumentID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDocumentID.Enabled = False
        Me.txtDocumentID.FocusHighlightEnabled = True
        Me.txtDocumentID.IsASCII = False
        Me.txtDocumentID.Location = New System.Drawing.Point(87, 34)
        Me.txtDocumentID.LockedEdit = False
        Me.txtDocumentID.Name = "txtDocumentID"
        Me.txtDocumentID.PreventEnterBeep = True
        Me.txtDocumentID.Size = New System.Drawing.Size(120, 20)
        Me.txtDocumentID.TabIndex = 4
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(14, 34)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(70, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 3
        Me.JS_Label2.Text = "Chứng từ:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Label1.EndColor = System.Drawing.Color.PaleGreen
        Me.JS_Label1.ForeColor = System.Drawing.Color.Black
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(3, 113)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(629, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.Gold
        Me.JS_Label1.TabIndex = 1
        Me.JS_Label1.Text = "Lịch sử Xét duyệt"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = True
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
        Me.dgvList.IsMenu = True
        Me.dgvList.IsShow = False
        Me.dgvList.IsUsedID = False
        Me.dgvList.Location = New System.Drawing.Point(3, 133)
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.Size = New System.Drawing.Size(629, 236)
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvList.TabIndex = 2
        '
        'nudiLevel
        '
        Me.nudiLevel.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiLevel.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiLevel.Enabled = False
        Me.nudiLevel.FocusColor = System.Drawing.Color.Yellow
        Me.nudiLevel.Location = New System.Drawing.Point(448, 34)
        Me.nudiLevel.LockedEdit = False
        Me.nudiLevel.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudiLevel.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiLevel.Name = "nudiLevel"
        Me.nudiLevel.Size = New System.Drawing.Size(76, 20)
        Me.nudiLevel.TabIndex = 13
        Me.nudiLevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiLevel.ThousandsSeparator = True
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(352, 34)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(93, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 14
        Me.JS_Label6.Text = "Thứ tự xét duyệt:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(352, 56)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(93, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 16
        Me.JS_Label7.Text = "Thứ tự đã duyệt:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'nudiLevelSave
        '
        Me.nudiLevelSave.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiLevelSave.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiLevelSave.Enabled = False
        Me.nudiLevelSave.FocusColor = System.Drawing.Color.Yellow
        Me.nudiLevelSave.Location = New System.Drawing.Point(448, 56)
        Me.nudiLevelSave.LockedEdit = False
        Me.nudiLevelSave.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudiLevelSave.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiLevelSave.Name = "nudiLevelSave"
        Me.nudiLevelSave.Size = New System.Drawing.Size(76, 20)
        Me.nudiLevelSave.TabIndex = 15
        Me.nudiLevelSave.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiLevelSave.ThousandsSeparator = True
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(352, 12)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(70, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 17
        Me.JS_Label8.Text = "Giá trị tối đa:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        '
        'nudMaxAmount
        '
        Me.nudMaxAmount.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudMaxAmount.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudMaxAmount.Enabled = False
        Me.nudMaxAmount.FocusColor = System.Drawing.Color.Yellow
        Me.nudMaxAmount.Location = New System.Drawing.Point(424, 12)
        Me.nudMaxAmount.LockedEdit = False
        Me.nudMaxAmount.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudMaxAmount.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudMaxAmount.Name = "nudMaxAmount"
        Me.nudMaxAmount.Size = New System.Drawing.Size(100, 20)
        Me.nudMaxAmount.TabIndex = 18
        Me.nudMaxAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMaxAmount.ThousandsSeparator = True
        '
        'chkIsOver
        '
        Me.chkIsOver.AutoSize = True
        Me.chkIsOver.Enabled = False
        Me.chkIsOver.Location = New System.Drawing.Point(352, 79)
        Me.chkIsOver.LockedEdit = False
        Me.chkIsOver.Name = "chkIsOver"
        Me.chkIsOver.Size = New System.Drawing.Size(132, 18)
        Me.chkIsOver.TabIndex = 19
        Me.chkIsOver.TabStop = False
        Me.chkIsOver.Text = "Quyền duyệt tuyệt đối"
        Me.chkIsOver.UseVisualStyleBackColor = True
        '
        'AP_frmApprovedLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(635, 372)
        Me.Controls.Add(Me.dgvList)
        Me.Controls.Add(Me.JS_Label1)
        Me.Controls.Add(Me.JS_Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AP_frmApprovedLog"
        Me.Text = "Duyệt đa cấp"
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiLevelSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMaxAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents dgvList As Cyvotor.Libs.JS_Grid
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDocumentID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtTransName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtUserName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnAP As Cyvotor.Libs.JS_Button
    Friend WithEvents cmbTransID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents btnClose As Cyvotor.Libs.JS_Button
    Friend WithEvents btnRL As Cyvotor.Libs.JS_Button
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtRemarks As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtStatusName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label6 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudiLevel As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudiLevelSave As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudMaxAmount As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label8 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsOver As Cyvotor.Libs.JS_CheckBox
End Class
