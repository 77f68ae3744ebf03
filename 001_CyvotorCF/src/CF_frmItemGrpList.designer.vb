Partial Class CF_frmItemGrpList
    Inherits Cyvotor.Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CF_frmItemGrpList))
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.txtiFGood = New Cyvotor.Libs.JS_TextBox()
        Me.txtiItem = New Cyvotor.Libs.JS_TextBox()
        Me.nudiItem = New Cyvotor.Libs.JS_NumericUpDown()
        Me.cmbPkgUMID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label21 = New Cyvotor.Libs.JS_Label()
        Me.btnID = New Cyvotor.Libs.JS_Button()
        Me.cmbStageID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label25 = New Cyvotor.Libs.JS_Label()
        Me.cmbJobID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label24 = New Cyvotor.Libs.JS_Label()
        Me.chkIsHRM = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsERP = New Cyvotor.Libs.JS_CheckBox()
        Me.nudiFGood = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label22 = New Cyvotor.Libs.JS_Label()
        Me.cmbOutVATID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label()
        Me.cmbInVATID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label()
        Me.cmbInvAcctID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.cmbStoreID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.cmbVolUMID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.cmbInvUMID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.chkIsFGood = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsSell = New Cyvotor.Libs.JS_CheckBox()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.chkIsBuy = New Cyvotor.Libs.JS_CheckBox()
        Me.txtItemGrpName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.txtItemGrpID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dgvList = New Cyvotor.Libs.JS_GridX()
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvPro = New Cyvotor.Libs.JS_Grid()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.JS_Panel3 = New Cyvotor.Libs.JS_Panel()
        Me.txtDashText = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label23 = New Cyvotor.Libs.JS_Label()
        Me.chkIsAutoByGrpID = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsUseGrpName = New Cyvotor.Libs.JS_CheckBox()
        Me.nudiLength = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label20 = New Cyvotor.Libs.JS_Label()
        Me.chkIsUseGrpID = New Cyvotor.Libs.JS_CheckBox()
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.JS_Panel2 = New Cyvotor.Libs.JS_Panel()
        Me.chkIsLocked = New Cyvotor.Libs.JS_CheckBox()
        Me.cmbMadeInID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label14 = New Cyvotor.Libs.JS_Label()
        Me.cmbManuID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label12 = New Cyvotor.Libs.JS_Label()
        Me.cmbSeriesID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label13 = New Cyvotor.Libs.JS_Label()
        Me.cmbBrandID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label()
        Me.cmbCateID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label()
        Me.nudzRatio = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label18 = New Cyvotor.Libs.JS_Label()
        Me.nudiFLevel = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label19 = New Cyvotor.Libs.JS_Label()
        Me.nudExcPer = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label17 = New Cyvotor.Libs.JS_Label()
        Me.nudImpPer = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label16 = New Cyvotor.Libs.JS_Label()
        Me.chkIsSize = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsLot = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsColor = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsSeri = New Cyvotor.Libs.JS_CheckBox()
        Me.cmbInvMetd = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label15 = New Cyvotor.Libs.JS_Label()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudiItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiFGood, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        CType(Me.dgvPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_Panel3.SuspendLayout()
        CType(Me.nudiLength, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel2.SuspendLayout()
        Me.JS_Panel2.SuspendLayout()
        CType(Me.nudzRatio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiFLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudExcPer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudImpPer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.txtiFGood)
        Me.JS_Panel1.Controls.Add(Me.txtiItem)
        Me.JS_Panel1.Controls.Add(Me.nudiItem)
        Me.JS_Panel1.Controls.Add(Me.cmbPkgUMID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label21)
        Me.JS_Panel1.Controls.Add(Me.btnID)
        Me.JS_Panel1.Controls.Add(Me.cmbStageID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label25)
        Me.JS_Panel1.Controls.Add(Me.cmbJobID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label24)
        Me.JS_Panel1.Controls.Add(Me.chkIsHRM)
        Me.JS_Panel1.Controls.Add(Me.chkIsERP)
        Me.JS_Panel1.Controls.Add(Me.nudiFGood)
        Me.JS_Panel1.Controls.Add(Me.JS_Label22)
        Me.JS_Panel1.Controls.Add(Me.cmbOutVATID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label8)
        Me.JS_Panel1.Controls.Add(Me.cmbInVATID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label9)
        Me.JS_Panel1.Controls.Add(Me.cmbInvAcctID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.cmbStoreID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.cmbVolUMID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.cmbInvUMID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.chkIsFGood)
        Me.JS_Panel1.Controls.Add(Me.chkIsSell)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.chkIsBuy)
        Me.JS_Panel1.Controls.Add(Me.txtItemGrpName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtItemGrpID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(636, 155)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'txtiFGood
        '
        Me.txtiFGood.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtiFGood.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiFGood.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtiFGood.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiFGood.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiFGood.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiFGood.Border.Class = "TextBoxBorder"
        Me.txtiFGood.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtiFGood.Enabled = False
        Me.txtiFGood.FocusHighlightEnabled = True
        Me.txtiFGood.IsASCII = False
        Me.txtiFGood.Location = New System.Drawing.Point(468, 122)
        Me.txtiFGood.LockedEdit = False
        Me.txtiFGood.Name = "txtiFGood"
        Me.txtiFGood.PreventEnterBeep = True
        Me.txtiFGood.Size = New System.Drawing.Size(154, 20)
        Me.txtiFGood.TabIndex = 33
        '
        'txtiItem
        '
        Me.txtiItem.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtiItem.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiItem.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtiItem.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiItem.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiItem.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiItem.Border.Class = "TextBoxBorder"
        Me.txtiItem.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtiItem.Enabled = False
        Me.txtiItem.FocusHighlightEnabled = True
        Me.txtiItem.IsASCII = False
        Me.txtiItem.Location = New System.Drawing.Point(157, 122)
        Me.txtiItem.LockedEdit = False
        Me.txtiItem.Name = "txtiItem"
        Me.txtiItem.PreventEnterBeep = True
        Me.txtiItem.Size = New System.Drawing.Size(145, 20)
        Me.txtiItem.TabIndex = 18
        '
        'nudiItem
        '
        Me.nudiItem.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiItem.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiItem.FocusColor = System.Drawing.Color.Yellow
        Me.nudiItem.Location = New System.Drawing.Point(101, 122)
        Me.nudiItem.LockedEdit = True
        Me.nudiItem.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudiItem.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiItem.Name = "nudiItem"
        Me.nudiItem.Size = New System.Drawing.Size(54, 20)
        Me.nudiItem.TabIndex = 17
        Me.nudiItem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiItem.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudiItem, "0 - Dịch vụ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Hàng hóa, vật tư" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Phụ tùng thay thế" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Công cụ, dụng cụ")
        '
        'cmbPkgUMID
        '
        Me.cmbPkgUMID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbPkgUMID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPkgUMID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbPkgUMID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPkgUMID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPkgUMID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPkgUMID.Border.Class = "TextBoxBorder"
        Me.cmbPkgUMID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbPkgUMID.Cached = Nothing
        Me.cmbPkgUMID.CacheID = Nothing
        Me.cmbPkgUMID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbPkgUMID.ColumnHeadersVisible = True
        Me.cmbPkgUMID.ColumnShow = CType(2, Byte)
        Me.cmbPkgUMID.FillterVisible = False
        Me.cmbPkgUMID.FocusHighlightEnabled = True
        Me.cmbPkgUMID.iAllow = CType(0, Byte)
        Me.cmbPkgUMID.iOption = CType(0, Byte)
        Me.cmbPkgUMID.IsASCII = True
        Me.cmbPkgUMID.IsEmbed = False
        Me.cmbPkgUMID.IsUseSP = False
        Me.cmbPkgUMID.Location = New System.Drawing.Point(101, 100)
        Me.cmbPkgUMID.LockedEdit = True
        Me.cmbPkgUMID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPkgUMID.Name = "cmbPkgUMID"
        Me.cmbPkgUMID.PreventEnterBeep = True
        Me.cmbPkgUMID.RowHeadersVisible = True
        Me.cmbPkgUMID.SelectedIndex = -1
        Me.cmbPkgUMID.SelectedValue = ""
        Me.cmbPkgUMID.Size = New System.Drawing.Size(100, 20)
        Me.cmbPkgUMID.SQLSearchID = Nothing
        Me.cmbPkgUMID.SQLValueMember = Nothing
        Me.cmbPkgUMID.TabIndex = 15
        '
        'JS_Label21
        '
        Me.JS_Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label21.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.ForeColor = System.Drawing.Color.White
        Me.JS_Label21.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label21.GradientRightToLeft = False
        Me.JS_Label21.Location = New System.Drawing.Point(15, 100)
        Me.JS_Label21.Name = "JS_Label21"
        Me.JS_Label21.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label21.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.TabIndex = 14
        Me.JS_Label21.Text = "ĐVT tồn kho 3:"
        Me.JS_Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label21.UseGradient = False
        '
        'btnID
        '
        Me.btnID.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnID.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btnID.Location = New System.Drawing.Point(185, 16)
        Me.btnID.LockedEdit = False
        Me.btnID.Name = "btnID"
        Me.btnID.Size = New System.Drawing.Size(12, 12)
        Me.btnID.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnID.Symbol = Global.Microsoft.VisualBasic.ChrW(61671)
        Me.btnID.SymbolSize = 6.0!
        Me.btnID.TabIndex = 2
        Me.btnID.TabStop = False
        Me.btnID.Tag2 = Nothing
        '
        'cmbStageID
        '
        Me.cmbStageID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbStageID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbStageID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbStageID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbStageID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbStageID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbStageID.Border.Class = "TextBoxBorder"
        Me.cmbStageID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbStageID.Cached = Nothing
        Me.cmbStageID.CacheID = Nothing
        Me.cmbStageID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbStageID.ColumnHeadersVisible = True
        Me.cmbStageID.ColumnShow = CType(2, Byte)
        Me.cmbStageID.FillterVisible = False
        Me.cmbStageID.FocusHighlightEnabled = True
        Me.cmbStageID.iAllow = CType(0, Byte)
        Me.cmbStageID.iOption = CType(0, Byte)
        Me.cmbStageID.IsASCII = True
        Me.cmbStageID.IsEmbed = False
        Me.cmbStageID.IsUseSP = False
        Me.cmbStageID.Location = New System.Drawing.Point(522, 100)
        Me.cmbStageID.LockedEdit = True
        Me.cmbStageID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbStageID.Name = "cmbStageID"
        Me.cmbStageID.PreventEnterBeep = True
        Me.cmbStageID.RowHeadersVisible = True
        Me.cmbStageID.SelectedIndex = -1
        Me.cmbStageID.SelectedValue = ""
        Me.cmbStageID.Size = New System.Drawing.Size(100, 20)
        Me.cmbStageID.SQLSearchID = Nothing
        Me.cmbStageID.SQLValueMember = Nothing
        Me.cmbStageID.TabIndex = 30
        '
        'JS_Label25
        '
        Me.JS_Label25.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.ForeColor = System.Drawing.Color.White
        Me.JS_Label25.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label25.GradientRightToLeft = False
        Me.JS_Label25.Location = New System.Drawing.Point(412, 100)
        Me.JS_Label25.Name = "JS_Label25"
        Me.JS_Label25.Size = New System.Drawing.Size(108, 20)
        Me.JS_Label25.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.TabIndex = 29
        Me.JS_Label25.Text = "Công đoạn sản xuất:"
        Me.JS_Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label25.UseGradient = False
        '
        'cmbJobID
        '
        Me.cmbJobID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbJobID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJobID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbJobID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJobID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJobID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbJobID.Border.Class = "TextBoxBorder"
        Me.cmbJobID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbJobID.Cached = Nothing
        Me.cmbJobID.CacheID = Nothing
        Me.cmbJobID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbJobID.ColumnHeadersVisible = True
        Me.cmbJobID.ColumnShow = CType(2, Byte)
        Me.cmbJobID.FillterVisible = False
        Me.cmbJobID.FocusHighlightEnabled = True
        Me.cmbJobID.iAllow = CType(0, Byte)
        Me.cmbJobID.iOption = CType(0, Byte)
        Me.cmbJobID.IsASCII = True
        Me.cmbJobID.IsEmbed = False
        Me.cmbJobID.IsUseSP = False
        Me.cmbJobID.Location = New System.Drawing.Point(304, 100)
        Me.cmbJobID.LockedEdit = True
        Me.cmbJobID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbJobID.Name = "cmbJobID"
        Me.cmbJobID.PreventEnterBeep = True
        Me.cmbJobID.RowHeadersVisible = True
        Me.cmbJobID.SelectedIndex = -1
        Me.cmbJobID.SelectedValue = ""
        Me.cmbJobID.Size = New System.Drawing.Size(100, 20)
        Me.cmbJobID.SQLSearchID = Nothing
        Me.cmbJobID.SQLValueMember = Nothing
        Me.cmbJobID.TabIndex = 24
        '
        'JS_Label24
        '
        Me.JS_Label24.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.ForeColor = System.Drawing.Color.White
        Me.JS_Label24.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label24.GradientRightToLeft = False
        Me.JS_Label24.Location = New System.Drawing.Point(208, 100)
        Me.JS_Label24.Name = "JS_Label24"
        Me.JS_Label24.Size = New System.Drawing.Size(94, 20)
        Me.JS_Label24.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.TabIndex = 23
        Me.JS_Label24.Text = "Trung tâm chi phí:"
        Me.JS_Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label24.UseGradient = False
        '
        'chkIsHRM
        '
        Me.chkIsHRM.AutoSize = True
        Me.chkIsHRM.Location = New System.Drawing.Point(564, 13)
        Me.chkIsHRM.LockedEdit = True
        Me.chkIsHRM.Name = "chkIsHRM"
        Me.chkIsHRM.Size = New System.Drawing.Size(65, 18)
        Me.chkIsHRM.TabIndex = 7
        Me.chkIsHRM.TabStop = False
        Me.chkIsHRM.Text = "Mã HRM"
        Me.ToolTip1.SetToolTip(Me.chkIsHRM, "Mã dùng bên HRM: Để chấm công, tính lương sản phẩm")
        Me.chkIsHRM.UseVisualStyleBackColor = True
        '
        'chkIsERP
        '
        Me.chkIsERP.AutoSize = True
        Me.chkIsERP.Location = New System.Drawing.Point(497, 13)
        Me.chkIsERP.LockedEdit = True
        Me.chkIsERP.Name = "chkIsERP"
        Me.chkIsERP.Size = New System.Drawing.Size(62, 18)
        Me.chkIsERP.TabIndex = 6
        Me.chkIsERP.TabStop = False
        Me.chkIsERP.Text = "Mã ERP"
        Me.ToolTip1.SetToolTip(Me.chkIsERP, "Mã dùng bên ERP: Mua, bán, tồn kho, SX,...")
        Me.chkIsERP.UseVisualStyleBackColor = True
        '
        'nudiFGood
        '
        Me.nudiFGood.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiFGood.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiFGood.FocusColor = System.Drawing.Color.Yellow
        Me.nudiFGood.Location = New System.Drawing.Point(412, 122)
        Me.nudiFGood.LockedEdit = True
        Me.nudiFGood.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudiFGood.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiFGood.Name = "nudiFGood"
        Me.nudiFGood.Size = New System.Drawing.Size(54, 20)
        Me.nudiFGood.TabIndex = 32
        Me.nudiFGood.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiFGood.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudiFGood, "0 - Hàng hóa, vật tư" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Thành phẩm" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - Bán thành phẩm" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Phế liệu thu hồi")
        '
        'JS_Label22
        '
        Me.JS_Label22.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label22.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label22.ForeColor = System.Drawing.Color.White
        Me.JS_Label22.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label22.GradientRightToLeft = False
        Me.JS_Label22.Location = New System.Drawing.Point(304, 122)
        Me.JS_Label22.Name = "JS_Label22"
        Me.JS_Label22.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label22.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label22.TabIndex = 31
        Me.JS_Label22.Text = "Loại thành phẩm:"
        Me.JS_Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label22.UseGradient = False
        '
        'cmbOutVATID
        '
        Me.cmbOutVATID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbOutVATID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOutVATID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbOutVATID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOutVATID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOutVATID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOutVATID.Border.Class = "TextBoxBorder"
        Me.cmbOutVATID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbOutVATID.Cached = Nothing
        Me.cmbOutVATID.CacheID = Nothing
        Me.cmbOutVATID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbOutVATID.ColumnHeadersVisible = True
        Me.cmbOutVATID.ColumnShow = CType(2, Byte)
        Me.cmbOutVATID.FillterVisible = False
        Me.cmbOutVATID.FocusHighlightEnabled = True
        Me.cmbOutVATID.iAllow = CType(0, Byte)
        Me.cmbOutVATID.iOption = CType(0, Byte)
        Me.cmbOutVATID.IsASCII = True
        Me.cmbOutVATID.IsEmbed = False
        Me.cmbOutVATID.IsUseSP = False
        Me.cmbOutVATID.Location = New System.Drawing.Point(522, 78)
        Me.cmbOutVATID.LockedEdit = True
        Me.cmbOutVATID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbOutVATID.Name = "cmbOutVATID"
        Me.cmbOutVATID.PreventEnterBeep = True
        Me.cmbOutVATID.RowHeadersVisible = True
        Me.cmbOutVATID.SelectedIndex = -1
        Me.cmbOutVATID.SelectedValue = ""
        Me.cmbOutVATID.Size = New System.Drawing.Size(100, 20)
        Me.cmbOutVATID.SQLSearchID = Nothing
        Me.cmbOutVATID.SQLValueMember = Nothing
        Me.cmbOutVATID.TabIndex = 28
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(412, 78)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(108, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 27
        Me.JS_Label8.Text = "Thuế GTGT đầu ra:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        '
        'cmbInVATID
        '
        Me.cmbInVATID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbInVATID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInVATID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbInVATID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInVATID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInVATID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInVATID.Border.Class = "TextBoxBorder"
        Me.cmbInVATID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbInVATID.Cached = Nothing
        Me.cmbInVATID.CacheID = Nothing
        Me.cmbInVATID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbInVATID.ColumnHeadersVisible = True
        Me.cmbInVATID.ColumnShow = CType(2, Byte)
        Me.cmbInVATID.FillterVisible = False
        Me.cmbInVATID.FocusHighlightEnabled = True
        Me.cmbInVATID.iAllow = CType(0, Byte)
        Me.cmbInVATID.iOption = CType(0, Byte)
        Me.cmbInVATID.IsASCII = True
        Me.cmbInVATID.IsEmbed = False
        Me.cmbInVATID.IsUseSP = False
        Me.cmbInVATID.Location = New System.Drawing.Point(522, 56)
        Me.cmbInVATID.LockedEdit = True
        Me.cmbInVATID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbInVATID.Name = "cmbInVATID"
        Me.cmbInVATID.PreventEnterBeep = True
        Me.cmbInVATID.RowHeadersVisible = True
        Me.cmbInVATID.SelectedIndex = -1
        Me.cmbInVATID.SelectedValue = ""
        Me.cmbInVATID.Size = New System.Drawing.Size(100, 20)
        Me.cmbInVATID.SQLSearchID = Nothing
        Me.cmbInVATID.SQLValueMember = Nothing
        Me.cmbInVATID.TabIndex = 26
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label9.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label9.GradientRightToLeft = False
        Me.JS_Label9.Location = New System.Drawing.Point(412, 56)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(108, 20)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 25
        Me.JS_Label9.Text = "Thuế GTGT đầu vào:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label9.UseGradient = False
        '
        'cmbInvAcctID
        '
        Me.cmbInvAcctID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbInvAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInvAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbInvAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInvAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInvAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInvAcctID.Border.Class = "TextBoxBorder"
        Me.cmbInvAcctID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbInvAcctID.Cached = Nothing
        Me.cmbInvAcctID.CacheID = Nothing
        Me.cmbInvAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbInvAcctID.ColumnHeadersVisible = True
        Me.cmbInvAcctID.ColumnShow = CType(2, Byte)
        Me.cmbInvAcctID.FillterVisible = False
        Me.cmbInvAcctID.FocusHighlightEnabled = True
        Me.cmbInvAcctID.iAllow = CType(0, Byte)
        Me.cmbInvAcctID.iOption = CType(0, Byte)
        Me.cmbInvAcctID.IsASCII = True
        Me.cmbInvAcctID.IsEmbed = False
        Me.cmbInvAcctID.IsUseSP = False
        Me.cmbInvAcctID.Location = New System.Drawing.Point(304, 78)
        Me.cmbInvAcctID.LockedEdit = True
        Me.cmbInvAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbInvAcctID.Name = "cmbInvAcctID"
        Me.cmbInvAcctID.PreventEnterBeep = True
        Me.cmbInvAcctID.RowHeadersVisible = True
        Me.cmbInvAcctID.SelectedIndex = -1
        Me.cmbInvAcctID.SelectedValue = ""
        Me.cmbInvAcctID.Size = New System.Drawing.Size(100, 20)
        Me.cmbInvAcctID.SQLSearchID = Nothing
        Me.cmbInvAcctID.SQLValueMember = Nothing
        Me.cmbInvAcctID.TabIndex = 22
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(208, 78)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(94, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 21
        Me.JS_Label6.Text = "Tài khoản tồn kho:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'cmbStoreID
        '
        Me.cmbStoreID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbStoreID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbStoreID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbStoreID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbStoreID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbStoreID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbStoreID.Border.Class = "TextBoxBorder"
        Me.cmbStoreID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbStoreID.Cached = Nothing
        Me.cmbStoreID.CacheID = Nothing
        Me.cmbStoreID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbStoreID.ColumnHeadersVisible = True
        Me.cmbStoreID.ColumnShow = CType(2, Byte)
        Me.cmbStoreID.FillterVisible = False
        Me.cmbStoreID.FocusHighlightEnabled = True
        Me.cmbStoreID.iAllow = CType(0, Byte)
        Me.cmbStoreID.iOption = CType(0, Byte)
        Me.cmbStoreID.IsASCII = True
        Me.cmbStoreID.IsEmbed = False
        Me.cmbStoreID.IsUseSP = False
        Me.cmbStoreID.Location = New System.Drawing.Point(304, 56)
        Me.cmbStoreID.LockedEdit = True
        Me.cmbStoreID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbStoreID.Name = "cmbStoreID"
        Me.cmbStoreID.PreventEnterBeep = True
        Me.cmbStoreID.RowHeadersVisible = True
        Me.cmbStoreID.SelectedIndex = -1
        Me.cmbStoreID.SelectedValue = ""
        Me.cmbStoreID.Size = New System.Drawing.Size(100, 20)
        Me.cmbStoreID.SQLSearchID = Nothing
        Me.cmbStoreID.SQLValueMember = Nothing
        Me.cmbStoreID.TabIndex = 20
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(208, 56)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(94, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 19
        Me.JS_Label7.Text = "Kho mặc định:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'cmbVolUMID
        '
        Me.cmbVolUMID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbVolUMID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVolUMID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbVolUMID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVolUMID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVolUMID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVolUMID.Border.Class = "TextBoxBorder"
        Me.cmbVolUMID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbVolUMID.Cached = Nothing
        Me.cmbVolUMID.CacheID = Nothing
        Me.cmbVolUMID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbVolUMID.ColumnHeadersVisible = True
        Me.cmbVolUMID.ColumnShow = CType(2, Byte)
        Me.cmbVolUMID.FillterVisible = False
        Me.cmbVolUMID.FocusHighlightEnabled = True
        Me.cmbVolUMID.iAllow = CType(0, Byte)
        Me.cmbVolUMID.iOption = CType(0, Byte)
        Me.cmbVolUMID.IsASCII = True
        Me.cmbVolUMID.IsEmbed = False
        Me.cmbVolUMID.IsUseSP = False
        Me.cmbVolUMID.Location = New System.Drawing.Point(101, 78)
        Me.cmbVolUMID.LockedEdit = True
        Me.cmbVolUMID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbVolUMID.Name = "cmbVolUMID"
        Me.cmbVolUMID.PreventEnterBeep = True
        Me.cmbVolUMID.RowHeadersVisible = True
        Me.cmbVolUMID.SelectedIndex = -1
        Me.cmbVolUMID.SelectedValue = ""
        Me.cmbVolUMID.Size = New System.Drawing.Size(100, 20)
        Me.cmbVolUMID.SQLSearchID = Nothing
        Me.cmbVolUMID.SQLValueMember = Nothing
        Me.cmbVolUMID.TabIndex = 13
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(15, 78)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 12
        Me.JS_Label5.Text = "ĐVT tồn kho 2:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'cmbInvUMID
        '
        Me.cmbInvUMID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbInvUMID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInvUMID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbInvUMID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInvUMID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInvUMID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInvUMID.Border.Class = "TextBoxBorder"
        Me.cmbInvUMID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbInvUMID.Cached = Nothing
        Me.cmbInvUMID.CacheID = Nothing
        Me.cmbInvUMID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbInvUMID.ColumnHeadersVisible = True
        Me.cmbInvUMID.ColumnShow = CType(2, Byte)
        Me.cmbInvUMID.FillterVisible = False
        Me.cmbInvUMID.FocusHighlightEnabled = True
        Me.cmbInvUMID.iAllow = CType(0, Byte)
        Me.cmbInvUMID.iOption = CType(0, Byte)
        Me.cmbInvUMID.IsASCII = True
        Me.cmbInvUMID.IsEmbed = False
        Me.cmbInvUMID.IsUseSP = False
        Me.cmbInvUMID.Location = New System.Drawing.Point(101, 56)
        Me.cmbInvUMID.LockedEdit = True
        Me.cmbInvUMID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbInvUMID.Name = "cmbInvUMID"
        Me.cmbInvUMID.PreventEnterBeep = True
        Me.cmbInvUMID.RowHeadersVisible = True
        Me.cmbInvUMID.SelectedIndex = -1
        Me.cmbInvUMID.SelectedValue = ""
        Me.cmbInvUMID.Size = New System.Drawing.Size(100, 20)
        Me.cmbInvUMID.SQLSearchID = Nothing
        Me.cmbInvUMID.SQLValueMember = Nothing
        Me.cmbInvUMID.TabIndex = 11
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(15, 56)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 10
        Me.JS_Label4.Text = "ĐVT tồn kho 1:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'chkIsFGood
        '
        Me.chkIsFGood.AutoSize = True
        Me.chkIsFGood.Location = New System.Drawing.Point(367, 13)
        Me.chkIsFGood.LockedEdit = True
        Me.chkIsFGood.Name = "chkIsFGood"
        Me.chkIsFGood.Size = New System.Drawing.Size(68, 18)
        Me.chkIsFGood.TabIndex = 5
        Me.chkIsFGood.TabStop = False
        Me.chkIsFGood.Text = "Hàng SX"
        Me.chkIsFGood.UseVisualStyleBackColor = True
        '
        'chkIsSell
        '
        Me.chkIsSell.AutoSize = True
        Me.chkIsSell.Location = New System.Drawing.Point(287, 13)
        Me.chkIsSell.LockedEdit = True
        Me.chkIsSell.Name = "chkIsSell"
        Me.chkIsSell.Size = New System.Drawing.Size(72, 18)
        Me.chkIsSell.TabIndex = 4
        Me.chkIsSell.TabStop = False
        Me.chkIsSell.Text = "Hàng bán"
        Me.chkIsSell.UseVisualStyleBackColor = True
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(15, 122)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 16
        Me.JS_Label3.Text = "Phân loại hàng:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'chkIsBuy
        '
        Me.chkIsBuy.AutoSize = True
        Me.chkIsBuy.Location = New System.Drawing.Point(207, 13)
        Me.chkIsBuy.LockedEdit = True
        Me.chkIsBuy.Name = "chkIsBuy"
        Me.chkIsBuy.Size = New System.Drawing.Size(74, 18)
        Me.chkIsBuy.TabIndex = 3
        Me.chkIsBuy.TabStop = False
        Me.chkIsBuy.Text = "Hàng mua"
        Me.chkIsBuy.UseVisualStyleBackColor = True
        '
        'txtItemGrpName
        '
        Me.txtItemGrpName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtItemGrpName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemGrpName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtItemGrpName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemGrpName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemGrpName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemGrpName.Border.Class = "TextBoxBorder"
        Me.txtItemGrpName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtItemGrpName.FocusHighlightEnabled = True
        Me.txtItemGrpName.IsASCII = False
        Me.txtItemGrpName.Location = New System.Drawing.Point(101, 34)
        Me.txtItemGrpName.LockedEdit = True
        Me.txtItemGrpName.MaxLength = 250
        Me.txtItemGrpName.Name = "txtItemGrpName"
        Me.txtItemGrpName.PreventEnterBeep = True
        Me.txtItemGrpName.Size = New System.Drawing.Size(521, 20)
        Me.txtItemGrpName.TabIndex = 9
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(15, 34)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 8
        Me.JS_Label2.Text = "Tên nhóm hàng:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'txtItemGrpID
        '
        Me.txtItemGrpID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtItemGrpID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemGrpID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtItemGrpID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemGrpID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemGrpID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtItemGrpID.Border.Class = "TextBoxBorder"
        Me.txtItemGrpID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtItemGrpID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtItemGrpID.FocusHighlightEnabled = True
        Me.txtItemGrpID.IsASCII = True
        Me.txtItemGrpID.Location = New System.Drawing.Point(101, 12)
        Me.txtItemGrpID.LockedEdit = True
        Me.txtItemGrpID.MaxLength = 8
        Me.txtItemGrpID.Name = "txtItemGrpID"
        Me.txtItemGrpID.PreventEnterBeep = True
        Me.txtItemGrpID.Size = New System.Drawing.Size(100, 20)
        Me.txtItemGrpID.TabIndex = 1
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(15, 12)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Mã nhóm hàng:"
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
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 183)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = True
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(636, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 2
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvList)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 214)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(636, 138)
        Me.Panel1.TabIndex = 4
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
        Me.dgvList.Size = New System.Drawing.Size(636, 138)
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvList.SQLException = ""
        Me.dgvList.SQLNoRow = ""
        Me.dgvList.SQLOrder = ""
        Me.dgvList.SQLResult = ""
        Me.dgvList.SQLSelect = ""
        Me.dgvList.SQLWhere = ""
        Me.dgvList.TabIndex = 0
        '
        'SuperTabControl1
        '
        Me.SuperTabControl1.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.SuperTabControl1.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl1.ControlBox.Name = ""
        Me.SuperTabControl1.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl1.ControlBox.MenuBox, Me.SuperTabControl1.ControlBox.CloseBox})
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel1)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel3)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel2)
        Me.SuperTabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SuperTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.ReorderTabsEnabled = True
        Me.SuperTabControl1.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl1.SelectedTabIndex = 1
        Me.SuperTabControl1.Size = New System.Drawing.Size(636, 178)
        Me.SuperTabControl1.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl1.TabIndex = 0
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2, Me.SuperTabItem3})
        Me.SuperTabControl1.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.SuperTabControl1.Text = "SuperTabControl1"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.JS_Panel1)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(636, 155)
        Me.SuperTabControlPanel1.TabIndex = 0
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "Thông tin cơ bản"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.dgvPro)
        Me.SuperTabControlPanel3.Controls.Add(Me.Label3)
        Me.SuperTabControlPanel3.Controls.Add(Me.JS_Panel3)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(636, 155)
        Me.SuperTabControlPanel3.TabIndex = 0
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem3
        '
        'dgvPro
        '
        Me.dgvPro.AllowUserToAddRows = False
        Me.dgvPro.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Linen
        Me.dgvPro.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvPro.AutoColumnsName = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPro.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvPro.ControlAutoShow = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPro.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvPro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPro.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
        Me.dgvPro.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvPro.IsFindAuto = True
        Me.dgvPro.IsHideZero = True
        Me.dgvPro.IsMenu = True
        Me.dgvPro.IsShow = False
        Me.dgvPro.IsUsedID = False
        Me.dgvPro.Location = New System.Drawing.Point(207, 0)
        Me.dgvPro.LockedEdit = True
        Me.dgvPro.Name = "dgvPro"
        Me.dgvPro.ShowRowNumber = True
        Me.dgvPro.Size = New System.Drawing.Size(429, 155)
        Me.dgvPro.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.dgvPro.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Location = New System.Drawing.Point(202, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(5, 155)
        Me.Label3.TabIndex = 1
        '
        'JS_Panel3
        '
        Me.JS_Panel3.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel3.Controls.Add(Me.txtDashText)
        Me.JS_Panel3.Controls.Add(Me.JS_Label23)
        Me.JS_Panel3.Controls.Add(Me.chkIsAutoByGrpID)
        Me.JS_Panel3.Controls.Add(Me.chkIsUseGrpName)
        Me.JS_Panel3.Controls.Add(Me.nudiLength)
        Me.JS_Panel3.Controls.Add(Me.JS_Label20)
        Me.JS_Panel3.Controls.Add(Me.chkIsUseGrpID)
        Me.JS_Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.JS_Panel3.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel3.Name = "JS_Panel3"
        Me.JS_Panel3.Size = New System.Drawing.Size(202, 155)
        Me.JS_Panel3.TabIndex = 0
        Me.JS_Panel3.Value = 0
        '
        'txtDashText
        '
        Me.txtDashText.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtDashText.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDashText.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDashText.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDashText.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDashText.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDashText.Border.Class = "TextBoxBorder"
        Me.txtDashText.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDashText.FocusHighlightEnabled = True
        Me.txtDashText.IsASCII = True
        Me.txtDashText.Location = New System.Drawing.Point(139, 32)
        Me.txtDashText.LockedEdit = True
        Me.txtDashText.MaxLength = 1
        Me.txtDashText.Name = "txtDashText"
        Me.txtDashText.PreventEnterBeep = True
        Me.txtDashText.Size = New System.Drawing.Size(49, 20)
        Me.txtDashText.TabIndex = 5
        '
        'JS_Label23
        '
        Me.JS_Label23.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.ForeColor = System.Drawing.Color.White
        Me.JS_Label23.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label23.GradientRightToLeft = False
        Me.JS_Label23.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label23.Name = "JS_Label23"
        Me.JS_Label23.Size = New System.Drawing.Size(124, 20)
        Me.JS_Label23.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.TabIndex = 4
        Me.JS_Label23.Text = "Ký tự phân cách:"
        Me.JS_Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label23.UseGradient = False
        '
        'chkIsAutoByGrpID
        '
        Me.chkIsAutoByGrpID.AutoSize = True
        Me.chkIsAutoByGrpID.Location = New System.Drawing.Point(12, 103)
        Me.chkIsAutoByGrpID.LockedEdit = True
        Me.chkIsAutoByGrpID.Name = "chkIsAutoByGrpID"
        Me.chkIsAutoByGrpID.Size = New System.Drawing.Size(178, 18)
        Me.chkIsAutoByGrpID.TabIndex = 8
        Me.chkIsAutoByGrpID.TabStop = False
        Me.chkIsAutoByGrpID.Text = "Số thứ tự đánh theo nhóm hàng"
        Me.chkIsAutoByGrpID.UseVisualStyleBackColor = True
        '
        'chkIsUseGrpName
        '
        Me.chkIsUseGrpName.AutoSize = True
        Me.chkIsUseGrpName.Location = New System.Drawing.Point(12, 80)
        Me.chkIsUseGrpName.LockedEdit = True
        Me.chkIsUseGrpName.Name = "chkIsUseGrpName"
        Me.chkIsUseGrpName.Size = New System.Drawing.Size(165, 18)
        Me.chkIsUseGrpName.TabIndex = 7
        Me.chkIsUseGrpName.TabStop = False
        Me.chkIsUseGrpName.Text = "Ghép tên nhóm vào tên hàng"
        Me.chkIsUseGrpName.UseVisualStyleBackColor = True
        '
        'nudiLength
        '
        Me.nudiLength.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiLength.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiLength.FocusColor = System.Drawing.Color.Yellow
        Me.nudiLength.Location = New System.Drawing.Point(139, 10)
        Me.nudiLength.LockedEdit = True
        Me.nudiLength.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nudiLength.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudiLength.Name = "nudiLength"
        Me.nudiLength.Size = New System.Drawing.Size(49, 20)
        Me.nudiLength.TabIndex = 1
        Me.nudiLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiLength.ThousandsSeparator = True
        Me.nudiLength.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'JS_Label20
        '
        Me.JS_Label20.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.ForeColor = System.Drawing.Color.White
        Me.JS_Label20.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label20.GradientRightToLeft = False
        Me.JS_Label20.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label20.Name = "JS_Label20"
        Me.JS_Label20.Size = New System.Drawing.Size(124, 20)
        Me.JS_Label20.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.TabIndex = 0
        Me.JS_Label20.Text = "Tổng số ký tự mã hàng:"
        Me.JS_Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label20.UseGradient = False
        '
        'chkIsUseGrpID
        '
        Me.chkIsUseGrpID.AutoSize = True
        Me.chkIsUseGrpID.Location = New System.Drawing.Point(12, 57)
        Me.chkIsUseGrpID.LockedEdit = True
        Me.chkIsUseGrpID.Name = "chkIsUseGrpID"
        Me.chkIsUseGrpID.Size = New System.Drawing.Size(163, 18)
        Me.chkIsUseGrpID.TabIndex = 6
        Me.chkIsUseGrpID.TabStop = False
        Me.chkIsUseGrpID.Text = "Ghép mã nhóm vào mã hàng"
        Me.chkIsUseGrpID.UseVisualStyleBackColor = True
        '
        'SuperTabItem3
        '
        Me.SuperTabItem3.AttachedControl = Me.SuperTabControlPanel3
        Me.SuperTabItem3.GlobalItem = False
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "Tạo mã tự động"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.JS_Panel2)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(636, 155)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        '
        'JS_Panel2
        '
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.chkIsLocked)
        Me.JS_Panel2.Controls.Add(Me.cmbMadeInID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label14)
        Me.JS_Panel2.Controls.Add(Me.cmbManuID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label12)
        Me.JS_Panel2.Controls.Add(Me.cmbSeriesID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label13)
        Me.JS_Panel2.Controls.Add(Me.cmbBrandID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label10)
        Me.JS_Panel2.Controls.Add(Me.cmbCateID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label11)
        Me.JS_Panel2.Controls.Add(Me.nudzRatio)
        Me.JS_Panel2.Controls.Add(Me.JS_Label18)
        Me.JS_Panel2.Controls.Add(Me.nudiFLevel)
        Me.JS_Panel2.Controls.Add(Me.JS_Label19)
        Me.JS_Panel2.Controls.Add(Me.nudExcPer)
        Me.JS_Panel2.Controls.Add(Me.JS_Label17)
        Me.JS_Panel2.Controls.Add(Me.nudImpPer)
        Me.JS_Panel2.Controls.Add(Me.JS_Label16)
        Me.JS_Panel2.Controls.Add(Me.chkIsSize)
        Me.JS_Panel2.Controls.Add(Me.chkIsLot)
        Me.JS_Panel2.Controls.Add(Me.chkIsColor)
        Me.JS_Panel2.Controls.Add(Me.chkIsSeri)
        Me.JS_Panel2.Controls.Add(Me.cmbInvMetd)
        Me.JS_Panel2.Controls.Add(Me.JS_Label15)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel2.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(636, 155)
        Me.JS_Panel2.TabIndex = 0
        Me.JS_Panel2.Value = 0
        '
        'chkIsLocked
        '
        Me.chkIsLocked.AutoSize = True
        Me.chkIsLocked.Location = New System.Drawing.Point(418, 101)
        Me.chkIsLocked.LockedEdit = True
        Me.chkIsLocked.Name = "chkIsLocked"
        Me.chkIsLocked.Size = New System.Drawing.Size(101, 18)
        Me.chkIsLocked.TabIndex = 25
        Me.chkIsLocked.TabStop = False
        Me.chkIsLocked.Text = "Ngưng sử dụng"
        Me.chkIsLocked.UseVisualStyleBackColor = True
        '
        'cmbMadeInID
        '
        Me.cmbMadeInID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbMadeInID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbMadeInID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbMadeInID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbMadeInID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbMadeInID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbMadeInID.Border.Class = "TextBoxBorder"
        Me.cmbMadeInID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbMadeInID.Cached = Nothing
        Me.cmbMadeInID.CacheID = Nothing
        Me.cmbMadeInID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbMadeInID.ColumnHeadersVisible = True
        Me.cmbMadeInID.ColumnShow = CType(2, Byte)
        Me.cmbMadeInID.FillterVisible = False
        Me.cmbMadeInID.FocusHighlightEnabled = True
        Me.cmbMadeInID.iAllow = CType(0, Byte)
        Me.cmbMadeInID.iOption = CType(0, Byte)
        Me.cmbMadeInID.IsASCII = True
        Me.cmbMadeInID.IsEmbed = False
        Me.cmbMadeInID.IsUseSP = False
        Me.cmbMadeInID.Location = New System.Drawing.Point(309, 100)
        Me.cmbMadeInID.LockedEdit = True
        Me.cmbMadeInID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbMadeInID.Name = "cmbMadeInID"
        Me.cmbMadeInID.PreventEnterBeep = True
        Me.cmbMadeInID.RowHeadersVisible = True
        Me.cmbMadeInID.SelectedIndex = -1
        Me.cmbMadeInID.SelectedValue = ""
        Me.cmbMadeInID.Size = New System.Drawing.Size(100, 20)
        Me.cmbMadeInID.SQLSearchID = Nothing
        Me.cmbMadeInID.SQLValueMember = Nothing
        Me.cmbMadeInID.TabIndex = 19
        '
        'JS_Label14
        '
        Me.JS_Label14.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.ForeColor = System.Drawing.Color.White
        Me.JS_Label14.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label14.GradientRightToLeft = False
        Me.JS_Label14.Location = New System.Drawing.Point(223, 100)
        Me.JS_Label14.Name = "JS_Label14"
        Me.JS_Label14.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label14.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.TabIndex = 18
        Me.JS_Label14.Text = "Xuất xứ:"
        Me.JS_Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label14.UseGradient = False
        '
        'cmbManuID
        '
        Me.cmbManuID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbManuID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbManuID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbManuID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbManuID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbManuID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbManuID.Border.Class = "TextBoxBorder"
        Me.cmbManuID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbManuID.Cached = Nothing
        Me.cmbManuID.CacheID = Nothing
        Me.cmbManuID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbManuID.ColumnHeadersVisible = True
        Me.cmbManuID.ColumnShow = CType(2, Byte)
        Me.cmbManuID.FillterVisible = False
        Me.cmbManuID.FocusHighlightEnabled = True
        Me.cmbManuID.iAllow = CType(0, Byte)
        Me.cmbManuID.iOption = CType(0, Byte)
        Me.cmbManuID.IsASCII = True
        Me.cmbManuID.IsEmbed = False
        Me.cmbManuID.IsUseSP = False
        Me.cmbManuID.Location = New System.Drawing.Point(309, 78)
        Me.cmbManuID.LockedEdit = True
        Me.cmbManuID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbManuID.Name = "cmbManuID"
        Me.cmbManuID.PreventEnterBeep = True
        Me.cmbManuID.RowHeadersVisible = True
        Me.cmbManuID.SelectedIndex = -1
        Me.cmbManuID.SelectedValue = ""
        Me.cmbManuID.Size = New System.Drawing.Size(100, 20)
        Me.cmbManuID.SQLSearchID = Nothing
        Me.cmbManuID.SQLValueMember = Nothing
        Me.cmbManuID.TabIndex = 17
        '
        'JS_Label12
        '
        Me.JS_Label12.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.ForeColor = System.Drawing.Color.White
        Me.JS_Label12.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label12.GradientRightToLeft = False
        Me.JS_Label12.Location = New System.Drawing.Point(223, 78)
        Me.JS_Label12.Name = "JS_Label12"
        Me.JS_Label12.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label12.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.TabIndex = 16
        Me.JS_Label12.Text = "Nhà sản xuất:"
        Me.JS_Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label12.UseGradient = False
        '
        'cmbSeriesID
        '
        Me.cmbSeriesID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbSeriesID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSeriesID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbSeriesID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSeriesID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSeriesID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbSeriesID.Border.Class = "TextBoxBorder"
        Me.cmbSeriesID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbSeriesID.Cached = Nothing
        Me.cmbSeriesID.CacheID = Nothing
        Me.cmbSeriesID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbSeriesID.ColumnHeadersVisible = True
        Me.cmbSeriesID.ColumnShow = CType(2, Byte)
        Me.cmbSeriesID.FillterVisible = False
        Me.cmbSeriesID.FocusHighlightEnabled = True
        Me.cmbSeriesID.iAllow = CType(0, Byte)
        Me.cmbSeriesID.iOption = CType(0, Byte)
        Me.cmbSeriesID.IsASCII = True
        Me.cmbSeriesID.IsEmbed = False
        Me.cmbSeriesID.IsUseSP = False
        Me.cmbSeriesID.Location = New System.Drawing.Point(309, 56)
        Me.cmbSeriesID.LockedEdit = True
        Me.cmbSeriesID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbSeriesID.Name = "cmbSeriesID"
        Me.cmbSeriesID.PreventEnterBeep = True
        Me.cmbSeriesID.RowHeadersVisible = True
        Me.cmbSeriesID.SelectedIndex = -1
        Me.cmbSeriesID.SelectedValue = ""
        Me.cmbSeriesID.Size = New System.Drawing.Size(100, 20)
        Me.cmbSeriesID.SQLSearchID = Nothing
        Me.cmbSeriesID.SQLValueMember = Nothing
        Me.cmbSeriesID.TabIndex = 15
        '
        'JS_Label13
        '
        Me.JS_Label13.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.ForeColor = System.Drawing.Color.White
        Me.JS_Label13.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label13.GradientRightToLeft = False
        Me.JS_Label13.Location = New System.Drawing.Point(223, 56)
        Me.JS_Label13.Name = "JS_Label13"
        Me.JS_Label13.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label13.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.TabIndex = 14
        Me.JS_Label13.Text = "Dòng hàng:"
        Me.JS_Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label13.UseGradient = False
        '
        'cmbBrandID
        '
        Me.cmbBrandID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbBrandID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBrandID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbBrandID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBrandID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBrandID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBrandID.Border.Class = "TextBoxBorder"
        Me.cmbBrandID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbBrandID.Cached = Nothing
        Me.cmbBrandID.CacheID = Nothing
        Me.cmbBrandID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbBrandID.ColumnHeadersVisible = True
        Me.cmbBrandID.ColumnShow = CType(2, Byte)
        Me.cmbBrandID.FillterVisible = False
        Me.cmbBrandID.FocusHighlightEnabled = True
        Me.cmbBrandID.iAllow = CType(0, Byte)
        Me.cmbBrandID.iOption = CType(0, Byte)
        Me.cmbBrandID.IsASCII = True
        Me.cmbBrandID.IsEmbed = False
        Me.cmbBrandID.IsUseSP = False
        Me.cmbBrandID.Location = New System.Drawing.Point(309, 34)
        Me.cmbBrandID.LockedEdit = True
        Me.cmbBrandID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbBrandID.Name = "cmbBrandID"
        Me.cmbBrandID.PreventEnterBeep = True
        Me.cmbBrandID.RowHeadersVisible = True
        Me.cmbBrandID.SelectedIndex = -1
        Me.cmbBrandID.SelectedValue = ""
        Me.cmbBrandID.Size = New System.Drawing.Size(100, 20)
        Me.cmbBrandID.SQLSearchID = Nothing
        Me.cmbBrandID.SQLValueMember = Nothing
        Me.cmbBrandID.TabIndex = 13
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label10.GradientRightToLeft = False
        Me.JS_Label10.Location = New System.Drawing.Point(223, 34)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label10.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.TabIndex = 12
        Me.JS_Label10.Text = "Nhãn hiệu:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
        '
        'cmbCateID
        '
        Me.cmbCateID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbCateID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCateID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbCateID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCateID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCateID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbCateID.Border.Class = "TextBoxBorder"
        Me.cmbCateID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbCateID.Cached = Nothing
        Me.cmbCateID.CacheID = Nothing
        Me.cmbCateID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbCateID.ColumnHeadersVisible = True
        Me.cmbCateID.ColumnShow = CType(2, Byte)
        Me.cmbCateID.FillterVisible = False
        Me.cmbCateID.FocusHighlightEnabled = True
        Me.cmbCateID.iAllow = CType(0, Byte)
        Me.cmbCateID.iOption = CType(0, Byte)
        Me.cmbCateID.IsASCII = True
        Me.cmbCateID.IsEmbed = False
        Me.cmbCateID.IsUseSP = False
        Me.cmbCateID.Location = New System.Drawing.Point(309, 12)
        Me.cmbCateID.LockedEdit = True
        Me.cmbCateID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbCateID.Name = "cmbCateID"
        Me.cmbCateID.PreventEnterBeep = True
        Me.cmbCateID.RowHeadersVisible = True
        Me.cmbCateID.SelectedIndex = -1
        Me.cmbCateID.SelectedValue = ""
        Me.cmbCateID.Size = New System.Drawing.Size(100, 20)
        Me.cmbCateID.SQLSearchID = Nothing
        Me.cmbCateID.SQLValueMember = Nothing
        Me.cmbCateID.TabIndex = 11
        '
        'JS_Label11
        '
        Me.JS_Label11.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label11.GradientRightToLeft = False
        Me.JS_Label11.Location = New System.Drawing.Point(223, 12)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label11.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.TabIndex = 10
        Me.JS_Label11.Text = "Ngành hàng:"
        Me.JS_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label11.UseGradient = False
        '
        'nudzRatio
        '
        Me.nudzRatio.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudzRatio.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudzRatio.FocusColor = System.Drawing.Color.Yellow
        Me.nudzRatio.Location = New System.Drawing.Point(113, 100)
        Me.nudzRatio.LockedEdit = True
        Me.nudzRatio.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudzRatio.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudzRatio.Name = "nudzRatio"
        Me.nudzRatio.Size = New System.Drawing.Size(100, 20)
        Me.nudzRatio.TabIndex = 9
        Me.nudzRatio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudzRatio.ThousandsSeparator = True
        '
        'JS_Label18
        '
        Me.JS_Label18.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.ForeColor = System.Drawing.Color.White
        Me.JS_Label18.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label18.GradientRightToLeft = False
        Me.JS_Label18.Location = New System.Drawing.Point(12, 100)
        Me.JS_Label18.Name = "JS_Label18"
        Me.JS_Label18.Size = New System.Drawing.Size(98, 20)
        Me.JS_Label18.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.TabIndex = 8
        Me.JS_Label18.Text = "Hệ số giá thành:"
        Me.JS_Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label18.UseGradient = False
        '
        'nudiFLevel
        '
        Me.nudiFLevel.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiFLevel.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiFLevel.FocusColor = System.Drawing.Color.Yellow
        Me.nudiFLevel.Location = New System.Drawing.Point(113, 78)
        Me.nudiFLevel.LockedEdit = True
        Me.nudiFLevel.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudiFLevel.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiFLevel.Name = "nudiFLevel"
        Me.nudiFLevel.Size = New System.Drawing.Size(100, 20)
        Me.nudiFLevel.TabIndex = 7
        Me.nudiFLevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiFLevel.ThousandsSeparator = True
        '
        'JS_Label19
        '
        Me.JS_Label19.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.ForeColor = System.Drawing.Color.White
        Me.JS_Label19.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label19.GradientRightToLeft = False
        Me.JS_Label19.Location = New System.Drawing.Point(12, 78)
        Me.JS_Label19.Name = "JS_Label19"
        Me.JS_Label19.Size = New System.Drawing.Size(98, 20)
        Me.JS_Label19.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.TabIndex = 6
        Me.JS_Label19.Text = "Bậc thành phẩm:"
        Me.JS_Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label19.UseGradient = False
        '
        'nudExcPer
        '
        Me.nudExcPer.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudExcPer.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudExcPer.FocusColor = System.Drawing.Color.Yellow
        Me.nudExcPer.Location = New System.Drawing.Point(113, 56)
        Me.nudExcPer.LockedEdit = True
        Me.nudExcPer.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudExcPer.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudExcPer.Name = "nudExcPer"
        Me.nudExcPer.Size = New System.Drawing.Size(100, 20)
        Me.nudExcPer.TabIndex = 5
        Me.nudExcPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudExcPer.ThousandsSeparator = True
        '
        'JS_Label17
        '
        Me.JS_Label17.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.ForeColor = System.Drawing.Color.White
        Me.JS_Label17.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label17.GradientRightToLeft = False
        Me.JS_Label17.Location = New System.Drawing.Point(12, 56)
        Me.JS_Label17.Name = "JS_Label17"
        Me.JS_Label17.Size = New System.Drawing.Size(98, 20)
        Me.JS_Label17.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.TabIndex = 4
        Me.JS_Label17.Text = "% thuế tiêu thụ đb:"
        Me.JS_Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label17.UseGradient = False
        '
        'nudImpPer
        '
        Me.nudImpPer.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudImpPer.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudImpPer.FocusColor = System.Drawing.Color.Yellow
        Me.nudImpPer.Location = New System.Drawing.Point(113, 34)
        Me.nudImpPer.LockedEdit = True
        Me.nudImpPer.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudImpPer.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudImpPer.Name = "nudImpPer"
        Me.nudImpPer.Size = New System.Drawing.Size(100, 20)
        Me.nudImpPer.TabIndex = 3
        Me.nudImpPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudImpPer.ThousandsSeparator = True
        '
        'JS_Label16
        '
        Me.JS_Label16.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.ForeColor = System.Drawing.Color.White
        Me.JS_Label16.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label16.GradientRightToLeft = False
        Me.JS_Label16.Location = New System.Drawing.Point(12, 34)
        Me.JS_Label16.Name = "JS_Label16"
        Me.JS_Label16.Size = New System.Drawing.Size(98, 20)
        Me.JS_Label16.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.TabIndex = 2
        Me.JS_Label16.Text = "% thuế nhập khẩu:"
        Me.JS_Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label16.UseGradient = False
        '
        'chkIsSize
        '
        Me.chkIsSize.AutoSize = True
        Me.chkIsSize.Location = New System.Drawing.Point(418, 79)
        Me.chkIsSize.LockedEdit = True
        Me.chkIsSize.Name = "chkIsSize"
        Me.chkIsSize.Size = New System.Drawing.Size(87, 18)
        Me.chkIsSize.TabIndex = 24
        Me.chkIsSize.TabStop = False
        Me.chkIsSize.Text = "Quản lý Size"
        Me.chkIsSize.UseVisualStyleBackColor = True
        '
        'chkIsLot
        '
        Me.chkIsLot.AutoSize = True
        Me.chkIsLot.Location = New System.Drawing.Point(418, 57)
        Me.chkIsLot.LockedEdit = True
        Me.chkIsLot.Name = "chkIsLot"
        Me.chkIsLot.Size = New System.Drawing.Size(78, 18)
        Me.chkIsLot.TabIndex = 23
        Me.chkIsLot.TabStop = False
        Me.chkIsLot.Text = "Quản lý Lô"
        Me.chkIsLot.UseVisualStyleBackColor = True
        '
        'chkIsColor
        '
        Me.chkIsColor.AutoSize = True
        Me.chkIsColor.Location = New System.Drawing.Point(418, 35)
        Me.chkIsColor.LockedEdit = True
        Me.chkIsColor.Name = "chkIsColor"
        Me.chkIsColor.Size = New System.Drawing.Size(86, 18)
        Me.chkIsColor.TabIndex = 22
        Me.chkIsColor.TabStop = False
        Me.chkIsColor.Text = "Quản lý màu"
        Me.chkIsColor.UseVisualStyleBackColor = True
        '
        'chkIsSeri
        '
        Me.chkIsSeri.AutoSize = True
        Me.chkIsSeri.Location = New System.Drawing.Point(418, 13)
        Me.chkIsSeri.LockedEdit = True
        Me.chkIsSeri.Name = "chkIsSeri"
        Me.chkIsSeri.Size = New System.Drawing.Size(106, 18)
        Me.chkIsSeri.TabIndex = 21
        Me.chkIsSeri.TabStop = False
        Me.chkIsSeri.Text = "Quản lý Seri/Imei"
        Me.chkIsSeri.UseVisualStyleBackColor = True
        '
        'cmbInvMetd
        '
        Me.cmbInvMetd.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbInvMetd.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInvMetd.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbInvMetd.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInvMetd.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInvMetd.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbInvMetd.Border.Class = "TextBoxBorder"
        Me.cmbInvMetd.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbInvMetd.Cached = Nothing
        Me.cmbInvMetd.CacheID = Nothing
        Me.cmbInvMetd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbInvMetd.ColumnHeadersVisible = True
        Me.cmbInvMetd.ColumnShow = CType(2, Byte)
        Me.cmbInvMetd.FillterVisible = False
        Me.cmbInvMetd.FocusHighlightEnabled = True
        Me.cmbInvMetd.iAllow = CType(0, Byte)
        Me.cmbInvMetd.iOption = CType(0, Byte)
        Me.cmbInvMetd.IsASCII = True
        Me.cmbInvMetd.IsEmbed = False
        Me.cmbInvMetd.IsUseSP = False
        Me.cmbInvMetd.Location = New System.Drawing.Point(113, 12)
        Me.cmbInvMetd.LockedEdit = True
        Me.cmbInvMetd.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbInvMetd.Name = "cmbInvMetd"
        Me.cmbInvMetd.PreventEnterBeep = True
        Me.cmbInvMetd.RowHeadersVisible = True
        Me.cmbInvMetd.SelectedIndex = -1
        Me.cmbInvMetd.SelectedValue = ""
        Me.cmbInvMetd.Size = New System.Drawing.Size(100, 20)
        Me.cmbInvMetd.SQLSearchID = Nothing
        Me.cmbInvMetd.SQLValueMember = Nothing
        Me.cmbInvMetd.TabIndex = 1
        '
        'JS_Label15
        '
        Me.JS_Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label15.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.ForeColor = System.Drawing.Color.White
        Me.JS_Label15.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label15.GradientRightToLeft = False
        Me.JS_Label15.Location = New System.Drawing.Point(12, 12)
        Me.JS_Label15.Name = "JS_Label15"
        Me.JS_Label15.Size = New System.Drawing.Size(98, 20)
        Me.JS_Label15.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.TabIndex = 0
        Me.JS_Label15.Text = "PP tính giá tồn kho:"
        Me.JS_Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label15.UseGradient = False
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "Thông tin khác"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.JS_ActionBar1)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.SuperTabControl1)
        Me.Panel2.Location = New System.Drawing.Point(10, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(636, 352)
        Me.Panel2.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(0, 209)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(636, 5)
        Me.Label2.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 178)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(636, 5)
        Me.Label1.TabIndex = 1
        '
        'CF_frmItemGrpList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(770, 361)
        Me.Controls.Add(Me.Panel2)
        Me.KeyPreview = True
        Me.Name = "CF_frmItemGrpList"
        Me.Status = CType(3, Byte)
        Me.Text = "Nhóm hàng"
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        CType(Me.nudiItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiFGood, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        CType(Me.dgvPro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_Panel3.ResumeLayout(False)
        Me.JS_Panel3.PerformLayout()
        CType(Me.nudiLength, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel2.ResumeLayout(False)
        Me.JS_Panel2.ResumeLayout(False)
        Me.JS_Panel2.PerformLayout()
        CType(Me.nudzRatio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiFLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudExcPer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudImpPer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
