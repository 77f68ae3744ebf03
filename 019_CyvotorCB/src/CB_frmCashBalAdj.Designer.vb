<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CB_frmCashBalAdj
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CB_frmCashBalAdj))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.btnID = New Cyvotor.Libs.JS_Button()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.nudOrglRate = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label()
        Me.cmbOrglID = New Cyvotor.Libs.JS_ComboEx()
        Me.cmbACode5ID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label40 = New Cyvotor.Libs.JS_Label()
        Me.cmbACode4ID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label41 = New Cyvotor.Libs.JS_Label()
        Me.cmbACode3ID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label42 = New Cyvotor.Libs.JS_Label()
        Me.cmbACode2ID = New Cyvotor.Libs.JS_ComboEx()
        Me.txtPRTypeName2 = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label43 = New Cyvotor.Libs.JS_Label()
        Me.txtPRTypeName1 = New Cyvotor.Libs.JS_TextBox()
        Me.cmbACode1ID = New Cyvotor.Libs.JS_ComboEx()
        Me.txtOffAcctName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label44 = New Cyvotor.Libs.JS_Label()
        Me.txtMemoEG = New Cyvotor.Libs.JS_TextBox()
        Me.cmbCostID = New Cyvotor.Libs.JS_ComboEx()
        Me.cmbPRTypeID2 = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label39 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.cmbJobID = New Cyvotor.Libs.JS_ComboEx()
        Me.cmbPRTypeID1 = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label37 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.cmbOffAcctID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label34 = New Cyvotor.Libs.JS_Label()
        Me.cmbiData = New Cyvotor.Libs.JS_ComboEx()
        Me.txtMemoVN = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.cldDocumentDate = New Cyvotor.Libs.JS_Date()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgvList = New Cyvotor.Libs.JS_GridX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudOrglRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.btnID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.nudOrglRate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label11)
        Me.JS_Panel1.Controls.Add(Me.cmbOrglID)
        Me.JS_Panel1.Controls.Add(Me.cmbACode5ID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label40)
        Me.JS_Panel1.Controls.Add(Me.cmbACode4ID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label41)
        Me.JS_Panel1.Controls.Add(Me.cmbACode3ID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label42)
        Me.JS_Panel1.Controls.Add(Me.cmbACode2ID)
        Me.JS_Panel1.Controls.Add(Me.txtPRTypeName2)
        Me.JS_Panel1.Controls.Add(Me.JS_Label43)
        Me.JS_Panel1.Controls.Add(Me.txtPRTypeName1)
        Me.JS_Panel1.Controls.Add(Me.cmbACode1ID)
        Me.JS_Panel1.Controls.Add(Me.txtOffAcctName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label44)
        Me.JS_Panel1.Controls.Add(Me.txtMemoEG)
        Me.JS_Panel1.Controls.Add(Me.cmbCostID)
        Me.JS_Panel1.Controls.Add(Me.cmbPRTypeID2)
        Me.JS_Panel1.Controls.Add(Me.JS_Label39)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.cmbJobID)
        Me.JS_Panel1.Controls.Add(Me.cmbPRTypeID1)
        Me.JS_Panel1.Controls.Add(Me.JS_Label37)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.cmbOffAcctID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Controls.Add(Me.JS_Label34)
        Me.JS_Panel1.Controls.Add(Me.cmbiData)
        Me.JS_Panel1.Controls.Add(Me.txtMemoVN)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.cldDocumentDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(3, 3)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(839, 174)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'btnID
        '
        Me.btnID.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnID.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnID.Location = New System.Drawing.Point(696, 142)
        Me.btnID.LockedEdit = False
        Me.btnID.Name = "btnID"
        Me.btnID.Size = New System.Drawing.Size(100, 20)
        Me.btnID.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnID.Symbol = ChrW(&HF0E7)
        Me.btnID.SymbolSize = 10.0!
        Me.btnID.TabIndex = 36
        Me.btnID.Tag2 = Nothing
        Me.btnID.Text = "Tạo số chứng từ"
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(201, 98)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(132, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 17
        Me.JS_Label7.Text = "Tỉ giá đánh giá lại:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'nudOrglRate
        '
        Me.nudOrglRate.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudOrglRate.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudOrglRate.DecimalPlaces = 2
        Me.nudOrglRate.FocusColor = System.Drawing.Color.Yellow
        Me.nudOrglRate.Location = New System.Drawing.Point(339, 98)
        Me.nudOrglRate.LockedEdit = False
        Me.nudOrglRate.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudOrglRate.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudOrglRate.Name = "nudOrglRate"
        Me.nudOrglRate.Size = New System.Drawing.Size(87, 20)
        Me.nudOrglRate.TabIndex = 18
        Me.nudOrglRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudOrglRate.ThousandsSeparator = True
        '
        'JS_Label11
        '
        Me.JS_Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label11.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label11.GradientRightToLeft = False
        Me.JS_Label11.Location = New System.Drawing.Point(12, 98)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(85, 20)
        Me.JS_Label11.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.TabIndex = 15
        Me.JS_Label11.Text = "Mã nguyên tệ:"
        Me.JS_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label11.UseGradient = False
        '
        'cmbOrglID
        '
        Me.cmbOrglID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbOrglID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOrglID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbOrglID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOrglID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOrglID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOrglID.Border.Class = "TextBoxBorder"
        Me.cmbOrglID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbOrglID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbOrglID.ColumnHeadersVisible = True
        Me.cmbOrglID.ColumnShow = CType(2, Byte)
        Me.cmbOrglID.FillterVisible = False
        Me.cmbOrglID.FocusHighlightEnabled = True
        Me.cmbOrglID.IsASCII = False
        Me.cmbOrglID.IsEmbed = False
        Me.cmbOrglID.IsUseSP = False
        Me.cmbOrglID.Location = New System.Drawing.Point(100, 98)
        Me.cmbOrglID.LockedEdit = False
        Me.cmbOrglID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbOrglID.Name = "cmbOrglID"
        Me.cmbOrglID.PreventEnterBeep = True
        Me.cmbOrglID.RowHeadersVisible = True
        Me.cmbOrglID.SelectedIndex = -1
        Me.cmbOrglID.SelectedValue = ""
        Me.cmbOrglID.Size = New System.Drawing.Size(95, 20)
        Me.cmbOrglID.SQLSearchID = Nothing
        Me.cmbOrglID.SQLValueMember = Nothing
        Me.cmbOrglID.TabIndex = 16
        '
        'cmbACode5ID
        '
        Me.cmbACode5ID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbACode5ID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode5ID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbACode5ID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode5ID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode5ID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode5ID.Border.Class = "TextBoxBorder"
        Me.cmbACode5ID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbACode5ID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbACode5ID.ColumnHeadersVisible = True
        Me.cmbACode5ID.ColumnShow = CType(2, Byte)
        Me.cmbACode5ID.FillterVisible = False
        Me.cmbACode5ID.FocusHighlightEnabled = True
        Me.cmbACode5ID.IsASCII = True
        Me.cmbACode5ID.IsEmbed = False
        Me.cmbACode5ID.IsUseSP = False
        Me.cmbACode5ID.Location = New System.Drawing.Point(589, 142)
        Me.cmbACode5ID.LockedEdit = False
        Me.cmbACode5ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode5ID.Name = "cmbACode5ID"
        Me.cmbACode5ID.PreventEnterBeep = True
        Me.cmbACode5ID.RowHeadersVisible = True
        Me.cmbACode5ID.SelectedIndex = -1
        Me.cmbACode5ID.SelectedValue = ""
        Me.cmbACode5ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode5ID.SQLSearchID = Nothing
        Me.cmbACode5ID.SQLValueMember = Nothing
        Me.cmbACode5ID.TabIndex = 35
        '
        'JS_Label40
        '
        Me.JS_Label40.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label40.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label40.ForeColor = System.Drawing.Color.White
        Me.JS_Label40.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label40.GradientRightToLeft = False
        Me.JS_Label40.Location = New System.Drawing.Point(486, 142)
        Me.JS_Label40.Name = "JS_Label40"
        Me.JS_Label40.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label40.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label40.TabIndex = 34
        Me.JS_Label40.Text = "Mã phân tích 5:"
        Me.JS_Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label40.UseGradient = False
        '
        'cmbACode4ID
        '
        Me.cmbACode4ID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbACode4ID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode4ID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbACode4ID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode4ID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode4ID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode4ID.Border.Class = "TextBoxBorder"
        Me.cmbACode4ID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbACode4ID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbACode4ID.ColumnHeadersVisible = True
        Me.cmbACode4ID.ColumnShow = CType(2, Byte)
        Me.cmbACode4ID.FillterVisible = False
        Me.cmbACode4ID.FocusHighlightEnabled = True
        Me.cmbACode4ID.IsASCII = True
        Me.cmbACode4ID.IsEmbed = False
        Me.cmbACode4ID.IsUseSP = False
        Me.cmbACode4ID.Location = New System.Drawing.Point(589, 120)
        Me.cmbACode4ID.LockedEdit = False
        Me.cmbACode4ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode4ID.Name = "cmbACode4ID"
        Me.cmbACode4ID.PreventEnterBeep = True
        Me.cmbACode4ID.RowHeadersVisible = True
        Me.cmbACode4ID.SelectedIndex = -1
        Me.cmbACode4ID.SelectedValue = ""
        Me.cmbACode4ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode4ID.SQLSearchID = Nothing
        Me.cmbACode4ID.SQLValueMember = Nothing
        Me.cmbACode4ID.TabIndex = 33
        '
        'JS_Label41
        '
        Me.JS_Label41.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label41.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label41.ForeColor = System.Drawing.Color.White
        Me.JS_Label41.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label41.GradientRightToLeft = False
        Me.JS_Label41.Location = New System.Drawing.Point(486, 120)
        Me.JS_Label41.Name = "JS_Label41"
        Me.JS_Label41.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label41.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label41.TabIndex = 32
        Me.JS_Label41.Text = "Mã phân tích 4:"
        Me.JS_Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label41.UseGradient = False
        '
        'cmbACode3ID
        '
        Me.cmbACode3ID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbACode3ID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode3ID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbACode3ID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode3ID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode3ID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode3ID.Border.Class = "TextBoxBorder"
        Me.cmbACode3ID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbACode3ID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbACode3ID.ColumnHeadersVisible = True
        Me.cmbACode3ID.ColumnShow = CType(2, Byte)
        Me.cmbACode3ID.FillterVisible = False
        Me.cmbACode3ID.FocusHighlightEnabled = True
        Me.cmbACode3ID.IsASCII = True
        Me.cmbACode3ID.IsEmbed = False
        Me.cmbACode3ID.IsUseSP = False
        Me.cmbACode3ID.Location = New System.Drawing.Point(589, 98)
        Me.cmbACode3ID.LockedEdit = False
        Me.cmbACode3ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode3ID.Name = "cmbACode3ID"
        Me.cmbACode3ID.PreventEnterBeep = True
        Me.cmbACode3ID.RowHeadersVisible = True
        Me.cmbACode3ID.SelectedIndex = -1
        Me.cmbACode3ID.SelectedValue = ""
        Me.cmbACode3ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode3ID.SQLSearchID = Nothing
        Me.cmbACode3ID.SQLValueMember = Nothing
        Me.cmbACode3ID.TabIndex = 31
        '
        'JS_Label42
        '
        Me.JS_Label42.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label42.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label42.ForeColor = System.Drawing.Color.White
        Me.JS_Label42.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label42.GradientRightToLeft = False
        Me.JS_Label42.Location = New System.Drawing.Point(486, 98)
        Me.JS_Label42.Name = "JS_Label42"
        Me.JS_Label42.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label42.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label42.TabIndex = 30
        Me.JS_Label42.Text = "Mã phân tích 3:"
        Me.JS_Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label42.UseGradient = False
        '
        'cmbACode2ID
        '
        Me.cmbACode2ID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbACode2ID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode2ID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbACode2ID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode2ID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode2ID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode2ID.Border.Class = "TextBoxBorder"
        Me.cmbACode2ID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbACode2ID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbACode2ID.ColumnHeadersVisible = True
        Me.cmbACode2ID.ColumnShow = CType(2, Byte)
        Me.cmbACode2ID.FillterVisible = False
        Me.cmbACode2ID.FocusHighlightEnabled = True
        Me.cmbACode2ID.IsASCII = True
        Me.cmbACode2ID.IsEmbed = False
        Me.cmbACode2ID.IsUseSP = False
        Me.cmbACode2ID.Location = New System.Drawing.Point(589, 76)
        Me.cmbACode2ID.LockedEdit = False
        Me.cmbACode2ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode2ID.Name = "cmbACode2ID"
        Me.cmbACode2ID.PreventEnterBeep = True
        Me.cmbACode2ID.RowHeadersVisible = True
        Me.cmbACode2ID.SelectedIndex = -1
        Me.cmbACode2ID.SelectedValue = ""
        Me.cmbACode2ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode2ID.SQLSearchID = Nothing
        Me.cmbACode2ID.SQLValueMember = Nothing
        Me.cmbACode2ID.TabIndex = 29
        '
        'txtPRTypeName2
        '
        Me.txtPRTypeName2.BackColor = System.Drawing.SystemColors.Window
        Me.txtPRTypeName2.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPRTypeName2.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtPRTypeName2.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPRTypeName2.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPRTypeName2.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPRTypeName2.Border.Class = "TextBoxBorder"
        Me.txtPRTypeName2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPRTypeName2.Enabled = False
        Me.txtPRTypeName2.FocusHighlightEnabled = True
        Me.txtPRTypeName2.IsASCII = False
        Me.txtPRTypeName2.Location = New System.Drawing.Point(201, 76)
        Me.txtPRTypeName2.LockedEdit = True
        Me.txtPRTypeName2.MaxLength = 250
        Me.txtPRTypeName2.Name = "txtPRTypeName2"
        Me.txtPRTypeName2.PreventEnterBeep = True
        Me.txtPRTypeName2.Size = New System.Drawing.Size(278, 20)
        Me.txtPRTypeName2.TabIndex = 14
        '
        'JS_Label43
        '
        Me.JS_Label43.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label43.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label43.ForeColor = System.Drawing.Color.White
        Me.JS_Label43.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label43.GradientRightToLeft = False
        Me.JS_Label43.Location = New System.Drawing.Point(486, 76)
        Me.JS_Label43.Name = "JS_Label43"
        Me.JS_Label43.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label43.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label43.TabIndex = 28
        Me.JS_Label43.Text = "Mã phân tích 2:"
        Me.JS_Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label43.UseGradient = False
        '
        'txtPRTypeName1
        '
        Me.txtPRTypeName1.BackColor = System.Drawing.SystemColors.Window
        Me.txtPRTypeName1.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPRTypeName1.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtPRTypeName1.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPRTypeName1.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPRTypeName1.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtPRTypeName1.Border.Class = "TextBoxBorder"
        Me.txtPRTypeName1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPRTypeName1.Enabled = False
        Me.txtPRTypeName1.FocusHighlightEnabled = True
        Me.txtPRTypeName1.IsASCII = False
        Me.txtPRTypeName1.Location = New System.Drawing.Point(201, 54)
        Me.txtPRTypeName1.LockedEdit = True
        Me.txtPRTypeName1.MaxLength = 250
        Me.txtPRTypeName1.Name = "txtPRTypeName1"
        Me.txtPRTypeName1.PreventEnterBeep = True
        Me.txtPRTypeName1.Size = New System.Drawing.Size(278, 20)
        Me.txtPRTypeName1.TabIndex = 11
        '
        'cmbACode1ID
        '
        Me.cmbACode1ID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbACode1ID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode1ID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbACode1ID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode1ID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode1ID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode1ID.Border.Class = "TextBoxBorder"
        Me.cmbACode1ID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbACode1ID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbACode1ID.ColumnHeadersVisible = True
        Me.cmbACode1ID.ColumnShow = CType(2, Byte)
        Me.cmbACode1ID.FillterVisible = False
        Me.cmbACode1ID.FocusHighlightEnabled = True
        Me.cmbACode1ID.IsASCII = True
        Me.cmbACode1ID.IsEmbed = False
        Me.cmbACode1ID.IsUseSP = False
        Me.cmbACode1ID.Location = New System.Drawing.Point(589, 54)
        Me.cmbACode1ID.LockedEdit = False
        Me.cmbACode1ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode1ID.Name = "cmbACode1ID"
        Me.cmbACode1ID.PreventEnterBeep = True
        Me.cmbACode1ID.RowHeadersVisible = True
        Me.cmbACode1ID.SelectedIndex = -1
        Me.cmbACode1ID.SelectedValue = ""
        Me.cmbACode1ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode1ID.SQLSearchID = Nothing
        Me.cmbACode1ID.SQLValueMember = Nothing
        Me.cmbACode1ID.TabIndex = 27
        '
        'txtOffAcctName
        '
        Me.txtOffAcctName.BackColor = System.Drawing.SystemColors.Window
        Me.txtOffAcctName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtOffAcctName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtOffAcctName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtOffAcctName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtOffAcctName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtOffAcctName.Border.Class = "TextBoxBorder"
        Me.txtOffAcctName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtOffAcctName.Enabled = False
        Me.txtOffAcctName.FocusHighlightEnabled = True
        Me.txtOffAcctName.IsASCII = False
        Me.txtOffAcctName.Location = New System.Drawing.Point(273, 32)
        Me.txtOffAcctName.LockedEdit = True
        Me.txtOffAcctName.MaxLength = 250
        Me.txtOffAcctName.Name = "txtOffAcctName"
        Me.txtOffAcctName.PreventEnterBeep = True
        Me.txtOffAcctName.Size = New System.Drawing.Size(206, 20)
        Me.txtOffAcctName.TabIndex = 8
        '
        'JS_Label44
        '
        Me.JS_Label44.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label44.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label44.ForeColor = System.Drawing.Color.White
        Me.JS_Label44.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label44.GradientRightToLeft = False
        Me.JS_Label44.Location = New System.Drawing.Point(486, 54)
        Me.JS_Label44.Name = "JS_Label44"
        Me.JS_Label44.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label44.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label44.TabIndex = 26
        Me.JS_Label44.Text = "Mã phân tích 1:"
        Me.JS_Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label44.UseGradient = False
        '
        'txtMemoEG
        '
        Me.txtMemoEG.BackColor = System.Drawing.SystemColors.Window
        Me.txtMemoEG.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoEG.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMemoEG.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoEG.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoEG.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoEG.Border.Class = "TextBoxBorder"
        Me.txtMemoEG.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMemoEG.FocusHighlightEnabled = True
        Me.txtMemoEG.IsASCII = False
        Me.txtMemoEG.Location = New System.Drawing.Point(100, 142)
        Me.txtMemoEG.LockedEdit = False
        Me.txtMemoEG.MaxLength = 250
        Me.txtMemoEG.Name = "txtMemoEG"
        Me.txtMemoEG.PreventEnterBeep = True
        Me.txtMemoEG.Size = New System.Drawing.Size(379, 20)
        Me.txtMemoEG.TabIndex = 21
        '
        'cmbCostID
        '
        Me.cmbCostID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCostID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCostID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbCostID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCostID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCostID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCostID.Border.Class = "TextBoxBorder"
        Me.cmbCostID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbCostID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbCostID.ColumnHeadersVisible = True
        Me.cmbCostID.ColumnShow = CType(2, Byte)
        Me.cmbCostID.FillterVisible = False
        Me.cmbCostID.FocusHighlightEnabled = True
        Me.cmbCostID.IsASCII = True
        Me.cmbCostID.IsEmbed = False
        Me.cmbCostID.IsUseSP = False
        Me.cmbCostID.Location = New System.Drawing.Point(589, 32)
        Me.cmbCostID.LockedEdit = False
        Me.cmbCostID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbCostID.Name = "cmbCostID"
        Me.cmbCostID.PreventEnterBeep = True
        Me.cmbCostID.RowHeadersVisible = True
        Me.cmbCostID.SelectedIndex = -1
        Me.cmbCostID.SelectedValue = ""
        Me.cmbCostID.Size = New System.Drawing.Size(100, 20)
        Me.cmbCostID.SQLSearchID = Nothing
        Me.cmbCostID.SQLValueMember = Nothing
        Me.cmbCostID.TabIndex = 25
        '
        'cmbPRTypeID2
        '
        Me.cmbPRTypeID2.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPRTypeID2.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPRTypeID2.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbPRTypeID2.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPRTypeID2.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPRTypeID2.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPRTypeID2.Border.Class = "TextBoxBorder"
        Me.cmbPRTypeID2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbPRTypeID2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbPRTypeID2.ColumnHeadersVisible = True
        Me.cmbPRTypeID2.ColumnShow = CType(2, Byte)
        Me.cmbPRTypeID2.FillterVisible = False
        Me.cmbPRTypeID2.FocusHighlightEnabled = True
        Me.cmbPRTypeID2.IsASCII = True
        Me.cmbPRTypeID2.IsEmbed = False
        Me.cmbPRTypeID2.IsUseSP = False
        Me.cmbPRTypeID2.Location = New System.Drawing.Point(100, 76)
        Me.cmbPRTypeID2.LockedEdit = False
        Me.cmbPRTypeID2.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPRTypeID2.Name = "cmbPRTypeID2"
        Me.cmbPRTypeID2.PreventEnterBeep = True
        Me.cmbPRTypeID2.RowHeadersVisible = True
        Me.cmbPRTypeID2.SelectedIndex = -1
        Me.cmbPRTypeID2.SelectedValue = ""
        Me.cmbPRTypeID2.Size = New System.Drawing.Size(95, 20)
        Me.cmbPRTypeID2.SQLSearchID = Nothing
        Me.cmbPRTypeID2.SQLValueMember = Nothing
        Me.cmbPRTypeID2.TabIndex = 13
        '
        'JS_Label39
        '
        Me.JS_Label39.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label39.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label39.ForeColor = System.Drawing.Color.White
        Me.JS_Label39.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label39.GradientRightToLeft = False
        Me.JS_Label39.Location = New System.Drawing.Point(486, 32)
        Me.JS_Label39.Name = "JS_Label39"
        Me.JS_Label39.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label39.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label39.TabIndex = 24
        Me.JS_Label39.Text = "Khoản mục phí:"
        Me.JS_Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label39.UseGradient = False
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(85, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 12
        Me.JS_Label5.Text = "Lý do chi:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'cmbJobID
        '
        Me.cmbJobID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbJobID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJobID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbJobID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJobID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJobID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJobID.Border.Class = "TextBoxBorder"
        Me.cmbJobID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbJobID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbJobID.ColumnHeadersVisible = True
        Me.cmbJobID.ColumnShow = CType(2, Byte)
        Me.cmbJobID.FillterVisible = False
        Me.cmbJobID.FocusHighlightEnabled = True
        Me.cmbJobID.IsASCII = True
        Me.cmbJobID.IsEmbed = False
        Me.cmbJobID.IsUseSP = False
        Me.cmbJobID.Location = New System.Drawing.Point(589, 10)
        Me.cmbJobID.LockedEdit = False
        Me.cmbJobID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbJobID.Name = "cmbJobID"
        Me.cmbJobID.PreventEnterBeep = True
        Me.cmbJobID.RowHeadersVisible = True
        Me.cmbJobID.SelectedIndex = -1
        Me.cmbJobID.SelectedValue = ""
        Me.cmbJobID.Size = New System.Drawing.Size(100, 20)
        Me.cmbJobID.SQLSearchID = Nothing
        Me.cmbJobID.SQLValueMember = Nothing
        Me.cmbJobID.TabIndex = 23
        '
        'cmbPRTypeID1
        '
        Me.cmbPRTypeID1.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPRTypeID1.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPRTypeID1.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbPRTypeID1.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPRTypeID1.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPRTypeID1.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPRTypeID1.Border.Class = "TextBoxBorder"
        Me.cmbPRTypeID1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbPRTypeID1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbPRTypeID1.ColumnHeadersVisible = True
        Me.cmbPRTypeID1.ColumnShow = CType(2, Byte)
        Me.cmbPRTypeID1.FillterVisible = False
        Me.cmbPRTypeID1.FocusHighlightEnabled = True
        Me.cmbPRTypeID1.IsASCII = True
        Me.cmbPRTypeID1.IsEmbed = False
        Me.cmbPRTypeID1.IsUseSP = False
        Me.cmbPRTypeID1.Location = New System.Drawing.Point(100, 54)
        Me.cmbPRTypeID1.LockedEdit = False
        Me.cmbPRTypeID1.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPRTypeID1.Name = "cmbPRTypeID1"
        Me.cmbPRTypeID1.PreventEnterBeep = True
        Me.cmbPRTypeID1.RowHeadersVisible = True
        Me.cmbPRTypeID1.SelectedIndex = -1
        Me.cmbPRTypeID1.SelectedValue = ""
        Me.cmbPRTypeID1.Size = New System.Drawing.Size(95, 20)
        Me.cmbPRTypeID1.SQLSearchID = Nothing
        Me.cmbPRTypeID1.SQLValueMember = Nothing
        Me.cmbPRTypeID1.TabIndex = 10
        '
        'JS_Label37
        '
        Me.JS_Label37.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label37.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label37.ForeColor = System.Drawing.Color.White
        Me.JS_Label37.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label37.GradientRightToLeft = False
        Me.JS_Label37.Location = New System.Drawing.Point(486, 10)
        Me.JS_Label37.Name = "JS_Label37"
        Me.JS_Label37.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label37.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label37.TabIndex = 22
        Me.JS_Label37.Text = "Trung tâm chi phí:"
        Me.JS_Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label37.UseGradient = False
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(85, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 9
        Me.JS_Label4.Text = "Lý do thu:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'cmbOffAcctID
        '
        Me.cmbOffAcctID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbOffAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOffAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbOffAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOffAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOffAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOffAcctID.Border.Class = "TextBoxBorder"
        Me.cmbOffAcctID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbOffAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbOffAcctID.ColumnHeadersVisible = True
        Me.cmbOffAcctID.ColumnShow = CType(2, Byte)
        Me.cmbOffAcctID.FillterVisible = False
        Me.cmbOffAcctID.FocusHighlightEnabled = True
        Me.cmbOffAcctID.IsASCII = True
        Me.cmbOffAcctID.IsEmbed = False
        Me.cmbOffAcctID.IsUseSP = False
        Me.cmbOffAcctID.Location = New System.Drawing.Point(201, 32)
        Me.cmbOffAcctID.LockedEdit = False
        Me.cmbOffAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbOffAcctID.Name = "cmbOffAcctID"
        Me.cmbOffAcctID.PreventEnterBeep = True
        Me.cmbOffAcctID.RowHeadersVisible = True
        Me.cmbOffAcctID.SelectedIndex = -1
        Me.cmbOffAcctID.SelectedValue = ""
        Me.cmbOffAcctID.Size = New System.Drawing.Size(69, 20)
        Me.cmbOffAcctID.SQLSearchID = Nothing
        Me.cmbOffAcctID.SQLValueMember = Nothing
        Me.cmbOffAcctID.TabIndex = 7
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(183, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 6
        Me.JS_Label1.Text = "T.khoản hạch toán chênh lệch tỉ giá:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'JS_Label34
        '
        Me.JS_Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label34.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label34.ForeColor = System.Drawing.Color.White
        Me.JS_Label34.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label34.GradientRightToLeft = False
        Me.JS_Label34.Location = New System.Drawing.Point(339, 10)
        Me.JS_Label34.Name = "JS_Label34"
        Me.JS_Label34.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label34.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label34.TabIndex = 4
        Me.JS_Label34.Text = "Lớp dữ liệu:"
        Me.JS_Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label34.UseGradient = False
        '
        'cmbiData
        '
        Me.cmbiData.BackColor = System.Drawing.SystemColors.Window
        Me.cmbiData.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiData.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbiData.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiData.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiData.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbiData.Border.Class = "TextBoxBorder"
        Me.cmbiData.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbiData.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbiData.ColumnHeadersVisible = True
        Me.cmbiData.ColumnShow = CType(2, Byte)
        Me.cmbiData.FillterVisible = False
        Me.cmbiData.FocusHighlightEnabled = True
        Me.cmbiData.IsASCII = True
        Me.cmbiData.IsEmbed = False
        Me.cmbiData.IsUseSP = False
        Me.cmbiData.Location = New System.Drawing.Point(429, 10)
        Me.cmbiData.LockedEdit = False
        Me.cmbiData.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbiData.Name = "cmbiData"
        Me.cmbiData.PreventEnterBeep = True
        Me.cmbiData.RowHeadersVisible = True
        Me.cmbiData.SelectedIndex = -1
        Me.cmbiData.SelectedValue = ""
        Me.cmbiData.Size = New System.Drawing.Size(50, 20)
        Me.cmbiData.SQLSearchID = Nothing
        Me.cmbiData.SQLValueMember = Nothing
        Me.cmbiData.TabIndex = 5
        '
        'txtMemoVN
        '
        Me.txtMemoVN.BackColor = System.Drawing.SystemColors.Window
        Me.txtMemoVN.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMemoVN.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.Class = "TextBoxBorder"
        Me.txtMemoVN.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMemoVN.FocusHighlightEnabled = True
        Me.txtMemoVN.IsASCII = False
        Me.txtMemoVN.Location = New System.Drawing.Point(100, 120)
        Me.txtMemoVN.LockedEdit = False
        Me.txtMemoVN.MaxLength = 250
        Me.txtMemoVN.Name = "txtMemoVN"
        Me.txtMemoVN.PreventEnterBeep = True
        Me.txtMemoVN.Size = New System.Drawing.Size(379, 20)
        Me.txtMemoVN.TabIndex = 20
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 120)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(85, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 19
        Me.JS_Label3.Text = "Diễn giải:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'cmbBranchID
        '
        Me.cmbBranchID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBranchID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbBranchID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.Class = "TextBoxBorder"
        Me.cmbBranchID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbBranchID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbBranchID.ColumnHeadersVisible = True
        Me.cmbBranchID.ColumnShow = CType(2, Byte)
        Me.cmbBranchID.FillterVisible = False
        Me.cmbBranchID.FocusHighlightEnabled = True
        Me.cmbBranchID.IsASCII = True
        Me.cmbBranchID.IsEmbed = False
        Me.cmbBranchID.IsUseSP = False
        Me.cmbBranchID.Location = New System.Drawing.Point(273, 10)
        Me.cmbBranchID.LockedEdit = False
        Me.cmbBranchID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbBranchID.Name = "cmbBranchID"
        Me.cmbBranchID.PreventEnterBeep = True
        Me.cmbBranchID.RowHeadersVisible = True
        Me.cmbBranchID.SelectedIndex = -1
        Me.cmbBranchID.SelectedValue = ""
        Me.cmbBranchID.Size = New System.Drawing.Size(60, 20)
        Me.cmbBranchID.SQLSearchID = Nothing
        Me.cmbBranchID.SQLValueMember = Nothing
        Me.cmbBranchID.TabIndex = 3
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(201, 10)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 2
        Me.JS_Label6.Text = "Chi nhánh:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'cldDocumentDate
        '
        Me.cldDocumentDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDocumentDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDocumentDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldDocumentDate.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludeLiterals
        Me.cldDocumentDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldDocumentDate.FocusHighlightEnabled = True
        Me.cldDocumentDate.Format = "Short"
        Me.cldDocumentDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldDocumentDate.Location = New System.Drawing.Point(100, 10)
        Me.cldDocumentDate.LockedEdit = False
        Me.cldDocumentDate.Mask = "00/00/0000"
        Me.cldDocumentDate.Name = "cldDocumentDate"
        Me.cldDocumentDate.Size = New System.Drawing.Size(95, 20)
        Me.cldDocumentDate.TabIndex = 1
        Me.cldDocumentDate.Text = "18072013"
        Me.cldDocumentDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.cldDocumentDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludeLiterals
        Me.cldDocumentDate.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(85, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 0
        Me.JS_Label2.Text = "Ngày đánh giá:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(3, 177)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(839, 5)
        Me.Label1.TabIndex = 1
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddEnable = True
        Me.JS_ActionBar1.AddImage = CType(resources.GetObject("JS_ActionBar1.AddImage"), System.Drawing.Image)
        Me.JS_ActionBar1.AddText = "Đọc dữ liệu"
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
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = False
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 476)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(839, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 2
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(3, 471)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(839, 5)
        Me.Label2.TabIndex = 3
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
        Me.dgvList.EnabledTop = True
        Me.dgvList.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
        Me.dgvList.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvList.IsHideZero = True
        Me.dgvList.IsMenu = True
        Me.dgvList.IsShow = False
        Me.dgvList.IsUseAdvMenu = False
        Me.dgvList.IsUsedID = False
        Me.dgvList.IsUseSearchBar = True
        Me.dgvList.IsUseSummaryBar = True
        Me.dgvList.Location = New System.Drawing.Point(0, 0)
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.Size = New System.Drawing.Size(839, 289)
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvList.SQLException = ""
        Me.dgvList.SQLNoRow = ""
        Me.dgvList.SQLOrder = ""
        Me.dgvList.SQLResult = ""
        Me.dgvList.SQLSelect = ""
        Me.dgvList.SQLWhere = ""
        Me.dgvList.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvList)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 182)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(839, 289)
        Me.Panel1.TabIndex = 2
        '
        'CB_frmCashBalAdj
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(845, 505)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_Panel1)
        Me.KeyPreview = True
        Me.Name = "CB_frmCashBalAdj"
        Me.Text = "Đánh giá lại tiền ngoại tệ"
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.nudOrglRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgvList As Cyvotor.Libs.JS_GridX
    Friend WithEvents cmbBranchID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents cldDocumentDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtMemoVN As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label34 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbiData As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents cmbOffAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbPRTypeID2 As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbPRTypeID1 As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtMemoEG As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtPRTypeName2 As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtPRTypeName1 As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtOffAcctName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbACode2ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label43 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode1ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label44 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbCostID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label39 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbJobID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label37 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode5ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label40 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode4ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label41 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode3ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label42 As Cyvotor.Libs.JS_Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudOrglRate As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label11 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbOrglID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label6 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnID As Cyvotor.Libs.JS_Button
End Class
