Partial Class CF_frmObjectList
    Inherits Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CF_frmObjectList))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.btnAllow = New Cyvotor.Libs.JS_Button()
        Me.btnID = New Cyvotor.Libs.JS_Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbNationID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label22 = New Cyvotor.Libs.JS_Label()
        Me.cmbZoneID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label19 = New Cyvotor.Libs.JS_Label()
        Me.cmbProvinceID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label20 = New Cyvotor.Libs.JS_Label()
        Me.cmbDistrictID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label18 = New Cyvotor.Libs.JS_Label()
        Me.cmbDepartmentID = New Cyvotor.Libs.JS_ComboEx()
        Me.cmbPaymentID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label16 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label17 = New Cyvotor.Libs.JS_Label()
        Me.cmbDebtPayAcctID = New Cyvotor.Libs.JS_ComboEx()
        Me.cmbDebtRecAcctID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label15 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label14 = New Cyvotor.Libs.JS_Label()
        Me.txtMobile = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label13 = New Cyvotor.Libs.JS_Label()
        Me.txtBankAddress = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label()
        Me.txtBankName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label()
        Me.txtBankNo = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label12 = New Cyvotor.Libs.JS_Label()
        Me.txtTitle = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label()
        Me.txtContact = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label()
        Me.txtEmail = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.txtFax = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.txtTel = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.chkIsEmployee = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsVendor = New Cyvotor.Libs.JS_CheckBox()
        Me.txtCodeID = New Cyvotor.Libs.JS_TextBox()
        Me.txtTAXCode = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.chkIsCustomer = New Cyvotor.Libs.JS_CheckBox()
        Me.txtAddress = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.chkIsLocked = New Cyvotor.Libs.JS_CheckBox()
        Me.txtObjectName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.txtObjectID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dgvList = New Cyvotor.Libs.JS_GridX()
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.JS_Panel2 = New Cyvotor.Libs.JS_Panel()
        Me.JS_GroupBox2 = New Cyvotor.Libs.JS_GroupBox()
        Me.chkIsDenyPayment = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsDenySelling = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsBorrow = New Cyvotor.Libs.JS_CheckBox()
        Me.txtInvCode = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label34 = New Cyvotor.Libs.JS_Label()
        Me.txtInvForm = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label33 = New Cyvotor.Libs.JS_Label()
        Me.txtInvSeri = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label29 = New Cyvotor.Libs.JS_Label()
        Me.chkIsOversea = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsNoneVAT = New Cyvotor.Libs.JS_CheckBox()
        Me.txtRemarks = New Cyvotor.Libs.JS_TextBox()
        Me.txtBuyEmail = New Cyvotor.Libs.JS_TextBox()
        Me.txtBuyMobile = New Cyvotor.Libs.JS_TextBox()
        Me.txtBuyer = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label24 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label30 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label31 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label32 = New Cyvotor.Libs.JS_Label()
        Me.JS_GroupBox1 = New Cyvotor.Libs.JS_GroupBox()
        Me.cmbACode1ID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label21 = New Cyvotor.Libs.JS_Label()
        Me.cmbACode5ID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label25 = New Cyvotor.Libs.JS_Label()
        Me.cmbACode4ID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label26 = New Cyvotor.Libs.JS_Label()
        Me.cmbACode3ID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label27 = New Cyvotor.Libs.JS_Label()
        Me.cmbACode2ID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label28 = New Cyvotor.Libs.JS_Label()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbUserID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label23 = New Cyvotor.Libs.JS_Label()
        Me.txtSwiftCode = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label35 = New Cyvotor.Libs.JS_Label()
        Me.JS_Panel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        Me.JS_Panel2.SuspendLayout()
        Me.JS_GroupBox2.SuspendLayout()
        Me.JS_GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.txtSwiftCode)
        Me.JS_Panel1.Controls.Add(Me.JS_Label35)
        Me.JS_Panel1.Controls.Add(Me.btnAllow)
        Me.JS_Panel1.Controls.Add(Me.btnID)
        Me.JS_Panel1.Controls.Add(Me.Label3)
        Me.JS_Panel1.Controls.Add(Me.cmbNationID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label22)
        Me.JS_Panel1.Controls.Add(Me.cmbZoneID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label19)
        Me.JS_Panel1.Controls.Add(Me.cmbProvinceID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label20)
        Me.JS_Panel1.Controls.Add(Me.cmbDistrictID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label18)
        Me.JS_Panel1.Controls.Add(Me.cmbDepartmentID)
        Me.JS_Panel1.Controls.Add(Me.cmbPaymentID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label16)
        Me.JS_Panel1.Controls.Add(Me.JS_Label17)
        Me.JS_Panel1.Controls.Add(Me.cmbDebtPayAcctID)
        Me.JS_Panel1.Controls.Add(Me.cmbDebtRecAcctID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label15)
        Me.JS_Panel1.Controls.Add(Me.JS_Label14)
        Me.JS_Panel1.Controls.Add(Me.txtMobile)
        Me.JS_Panel1.Controls.Add(Me.JS_Label13)
        Me.JS_Panel1.Controls.Add(Me.txtBankAddress)
        Me.JS_Panel1.Controls.Add(Me.JS_Label10)
        Me.JS_Panel1.Controls.Add(Me.txtBankName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label11)
        Me.JS_Panel1.Controls.Add(Me.txtBankNo)
        Me.JS_Panel1.Controls.Add(Me.JS_Label12)
        Me.JS_Panel1.Controls.Add(Me.txtTitle)
        Me.JS_Panel1.Controls.Add(Me.JS_Label8)
        Me.JS_Panel1.Controls.Add(Me.txtContact)
        Me.JS_Panel1.Controls.Add(Me.JS_Label9)
        Me.JS_Panel1.Controls.Add(Me.txtEmail)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.txtFax)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.txtTel)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.chkIsEmployee)
        Me.JS_Panel1.Controls.Add(Me.chkIsVendor)
        Me.JS_Panel1.Controls.Add(Me.txtCodeID)
        Me.JS_Panel1.Controls.Add(Me.txtTAXCode)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.chkIsCustomer)
        Me.JS_Panel1.Controls.Add(Me.txtAddress)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.chkIsLocked)
        Me.JS_Panel1.Controls.Add(Me.txtObjectName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtObjectID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(998, 173)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'btnAllow
        '
        Me.btnAllow.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAllow.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnAllow.Image = My.Resources.Resources._72
        Me.btnAllow.Location = New System.Drawing.Point(780, 10)
        Me.btnAllow.LockedEdit = False
        Me.btnAllow.Name = "btnAllow"
        Me.btnAllow.Size = New System.Drawing.Size(79, 18)
        Me.btnAllow.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnAllow.TabIndex = 38
        Me.btnAllow.Tag2 = Nothing
        Me.btnAllow.Text = "Cấp quyền"
        '
        'btnID
        '
        Me.btnID.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnID.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btnID.Location = New System.Drawing.Point(200, 14)
        Me.btnID.LockedEdit = False
        Me.btnID.Name = "btnID"
        Me.btnID.Size = New System.Drawing.Size(12, 12)
        Me.btnID.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnID.Symbol = ChrW(&HF0E7)
        Me.btnID.SymbolSize = 6.0!
        Me.btnID.TabIndex = 50
        Me.btnID.TabStop = False
        Me.btnID.Tag2 = Nothing
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.Label3.Location = New System.Drawing.Point(644, 1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1, 173)
        Me.Label3.TabIndex = 36
        '
        'cmbNationID
        '
        Me.cmbNationID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbNationID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbNationID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbNationID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbNationID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbNationID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbNationID.Border.Class = "TextBoxBorder"
        Me.cmbNationID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbNationID.Cached = Nothing
        Me.cmbNationID.CacheID = Nothing
        Me.cmbNationID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbNationID.ColumnHeadersVisible = True
        Me.cmbNationID.ColumnShow = CType(2, Byte)
        Me.cmbNationID.FillterVisible = False
        Me.cmbNationID.FocusHighlightEnabled = True
        Me.cmbNationID.iAllow = 0
        Me.cmbNationID.iOption = 0
        Me.cmbNationID.IsASCII = True
        Me.cmbNationID.IsEmbed = False
        Me.cmbNationID.IsUseSP = False
        Me.cmbNationID.Location = New System.Drawing.Point(759, 142)
        Me.cmbNationID.LockedEdit = True
        Me.cmbNationID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbNationID.Name = "cmbNationID"
        Me.cmbNationID.PreventEnterBeep = True
        Me.cmbNationID.RowHeadersVisible = True
        Me.cmbNationID.SelectedIndex = -1
        Me.cmbNationID.SelectedValue = ""
        Me.cmbNationID.Size = New System.Drawing.Size(100, 20)
        Me.cmbNationID.SQLSearchID = Nothing
        Me.cmbNationID.SQLValueMember = Nothing
        Me.cmbNationID.TabIndex = 50
        '
        'JS_Label22
        '
        Me.JS_Label22.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label22.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label22.ForeColor = System.Drawing.Color.White
        Me.JS_Label22.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label22.GradientRightToLeft = False
        Me.JS_Label22.Location = New System.Drawing.Point(653, 142)
        Me.JS_Label22.Name = "JS_Label22"
        Me.JS_Label22.Size = New System.Drawing.Size(103, 20)
        Me.JS_Label22.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label22.TabIndex = 49
        Me.JS_Label22.Text = "Quốc gia:"
        Me.JS_Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label22.UseGradient = False
        '
        'cmbZoneID
        '
        Me.cmbZoneID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbZoneID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbZoneID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbZoneID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbZoneID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbZoneID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbZoneID.Border.Class = "TextBoxBorder"
        Me.cmbZoneID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbZoneID.Cached = Nothing
        Me.cmbZoneID.CacheID = Nothing
        Me.cmbZoneID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbZoneID.ColumnHeadersVisible = True
        Me.cmbZoneID.ColumnShow = CType(2, Byte)
        Me.cmbZoneID.FillterVisible = False
        Me.cmbZoneID.FocusHighlightEnabled = True
        Me.cmbZoneID.iAllow = 0
        Me.cmbZoneID.iOption = 0
        Me.cmbZoneID.IsASCII = True
        Me.cmbZoneID.IsEmbed = False
        Me.cmbZoneID.IsUseSP = False
        Me.cmbZoneID.Location = New System.Drawing.Point(759, 120)
        Me.cmbZoneID.LockedEdit = True
        Me.cmbZoneID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbZoneID.Name = "cmbZoneID"
        Me.cmbZoneID.PreventEnterBeep = True
        Me.cmbZoneID.RowHeadersVisible = True
        Me.cmbZoneID.SelectedIndex = -1
        Me.cmbZoneID.SelectedValue = ""
        Me.cmbZoneID.Size = New System.Drawing.Size(100, 20)
        Me.cmbZoneID.SQLSearchID = Nothing
        Me.cmbZoneID.SQLValueMember = Nothing
        Me.cmbZoneID.TabIndex = 48
        '
        'JS_Label19
        '
        Me.JS_Label19.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.ForeColor = System.Drawing.Color.White
        Me.JS_Label19.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label19.GradientRightToLeft = False
        Me.JS_Label19.Location = New System.Drawing.Point(653, 120)
        Me.JS_Label19.Name = "JS_Label19"
        Me.JS_Label19.Size = New System.Drawing.Size(103, 20)
        Me.JS_Label19.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.TabIndex = 47
        Me.JS_Label19.Text = "Khu vực:"
        Me.JS_Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label19.UseGradient = False
        '
        'cmbProvinceID
        '
        Me.cmbProvinceID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbProvinceID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbProvinceID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbProvinceID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbProvinceID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbProvinceID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbProvinceID.Border.Class = "TextBoxBorder"
        Me.cmbProvinceID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbProvinceID.Cached = Nothing
        Me.cmbProvinceID.CacheID = Nothing
        Me.cmbProvinceID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbProvinceID.ColumnHeadersVisible = True
        Me.cmbProvinceID.ColumnShow = CType(2, Byte)
        Me.cmbProvinceID.FillterVisible = False
        Me.cmbProvinceID.FocusHighlightEnabled = True
        Me.cmbProvinceID.iAllow = 0
        Me.cmbProvinceID.iOption = 0
        Me.cmbProvinceID.IsASCII = True
        Me.cmbProvinceID.IsEmbed = False
        Me.cmbProvinceID.IsUseSP = False
        Me.cmbProvinceID.Location = New System.Drawing.Point(759, 98)
        Me.cmbProvinceID.LockedEdit = True
        Me.cmbProvinceID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbProvinceID.Name = "cmbProvinceID"
        Me.cmbProvinceID.PreventEnterBeep = True
        Me.cmbProvinceID.RowHeadersVisible = True
        Me.cmbProvinceID.SelectedIndex = -1
        Me.cmbProvinceID.SelectedValue = ""
        Me.cmbProvinceID.Size = New System.Drawing.Size(100, 20)
        Me.cmbProvinceID.SQLSearchID = Nothing
        Me.cmbProvinceID.SQLValueMember = Nothing
        Me.cmbProvinceID.TabIndex = 46
        '
        'JS_Label20
        '
        Me.JS_Label20.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.ForeColor = System.Drawing.Color.White
        Me.JS_Label20.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label20.GradientRightToLeft = False
        Me.JS_Label20.Location = New System.Drawing.Point(653, 98)
        Me.JS_Label20.Name = "JS_Label20"
        Me.JS_Label20.Size = New System.Drawing.Size(103, 20)
        Me.JS_Label20.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.TabIndex = 45
        Me.JS_Label20.Text = "Tỉnh/Thành phố:"
        Me.JS_Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label20.UseGradient = False
        '
        'cmbDistrictID
        '
        Me.cmbDistrictID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbDistrictID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDistrictID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbDistrictID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDistrictID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDistrictID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDistrictID.Border.Class = "TextBoxBorder"
        Me.cmbDistrictID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbDistrictID.Cached = Nothing
        Me.cmbDistrictID.CacheID = Nothing
        Me.cmbDistrictID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbDistrictID.ColumnHeadersVisible = True
        Me.cmbDistrictID.ColumnShow = CType(2, Byte)
        Me.cmbDistrictID.FillterVisible = False
        Me.cmbDistrictID.FocusHighlightEnabled = True
        Me.cmbDistrictID.iAllow = 0
        Me.cmbDistrictID.iOption = 0
        Me.cmbDistrictID.IsASCII = True
        Me.cmbDistrictID.IsEmbed = False
        Me.cmbDistrictID.IsUseSP = False
        Me.cmbDistrictID.Location = New System.Drawing.Point(759, 76)
        Me.cmbDistrictID.LockedEdit = True
        Me.cmbDistrictID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbDistrictID.Name = "cmbDistrictID"
        Me.cmbDistrictID.PreventEnterBeep = True
        Me.cmbDistrictID.RowHeadersVisible = True
        Me.cmbDistrictID.SelectedIndex = -1
        Me.cmbDistrictID.SelectedValue = ""
        Me.cmbDistrictID.Size = New System.Drawing.Size(100, 20)
        Me.cmbDistrictID.SQLSearchID = Nothing
        Me.cmbDistrictID.SQLValueMember = Nothing
        Me.cmbDistrictID.TabIndex = 44
        '
        'JS_Label18
        '
        Me.JS_Label18.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.ForeColor = System.Drawing.Color.White
        Me.JS_Label18.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label18.GradientRightToLeft = False
        Me.JS_Label18.Location = New System.Drawing.Point(653, 76)
        Me.JS_Label18.Name = "JS_Label18"
        Me.JS_Label18.Size = New System.Drawing.Size(103, 20)
        Me.JS_Label18.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.TabIndex = 43
        Me.JS_Label18.Text = "Quận/Huyện:"
        Me.JS_Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label18.UseGradient = False
        '
        'cmbDepartmentID
        '
        Me.cmbDepartmentID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbDepartmentID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDepartmentID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbDepartmentID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDepartmentID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDepartmentID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDepartmentID.Border.Class = "TextBoxBorder"
        Me.cmbDepartmentID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbDepartmentID.Cached = Nothing
        Me.cmbDepartmentID.CacheID = Nothing
        Me.cmbDepartmentID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbDepartmentID.ColumnHeadersVisible = True
        Me.cmbDepartmentID.ColumnShow = CType(2, Byte)
        Me.cmbDepartmentID.FillterVisible = False
        Me.cmbDepartmentID.FocusHighlightEnabled = True
        Me.cmbDepartmentID.iAllow = 0
        Me.cmbDepartmentID.iOption = 0
        Me.cmbDepartmentID.IsASCII = True
        Me.cmbDepartmentID.IsEmbed = False
        Me.cmbDepartmentID.IsUseSP = False
        Me.cmbDepartmentID.Location = New System.Drawing.Point(759, 54)
        Me.cmbDepartmentID.LockedEdit = True
        Me.cmbDepartmentID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbDepartmentID.Name = "cmbDepartmentID"
        Me.cmbDepartmentID.PreventEnterBeep = True
        Me.cmbDepartmentID.RowHeadersVisible = True
        Me.cmbDepartmentID.SelectedIndex = -1
        Me.cmbDepartmentID.SelectedValue = ""
        Me.cmbDepartmentID.Size = New System.Drawing.Size(100, 20)
        Me.cmbDepartmentID.SQLSearchID = Nothing
        Me.cmbDepartmentID.SQLValueMember = Nothing
        Me.cmbDepartmentID.TabIndex = 42
        '
        'cmbPaymentID
        '
        Me.cmbPaymentID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbPaymentID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPaymentID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbPaymentID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPaymentID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPaymentID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPaymentID.Border.Class = "TextBoxBorder"
        Me.cmbPaymentID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbPaymentID.Cached = Nothing
        Me.cmbPaymentID.CacheID = Nothing
        Me.cmbPaymentID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbPaymentID.ColumnHeadersVisible = True
        Me.cmbPaymentID.ColumnShow = CType(2, Byte)
        Me.cmbPaymentID.FillterVisible = False
        Me.cmbPaymentID.FocusHighlightEnabled = True
        Me.cmbPaymentID.iAllow = 0
        Me.cmbPaymentID.iOption = 0
        Me.cmbPaymentID.IsASCII = True
        Me.cmbPaymentID.IsEmbed = False
        Me.cmbPaymentID.IsUseSP = False
        Me.cmbPaymentID.Location = New System.Drawing.Point(759, 32)
        Me.cmbPaymentID.LockedEdit = True
        Me.cmbPaymentID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPaymentID.Name = "cmbPaymentID"
        Me.cmbPaymentID.PreventEnterBeep = True
        Me.cmbPaymentID.RowHeadersVisible = True
        Me.cmbPaymentID.SelectedIndex = -1
        Me.cmbPaymentID.SelectedValue = ""
        Me.cmbPaymentID.Size = New System.Drawing.Size(100, 20)
        Me.cmbPaymentID.SQLSearchID = Nothing
        Me.cmbPaymentID.SQLValueMember = Nothing
        Me.cmbPaymentID.TabIndex = 40
        '
        'JS_Label16
        '
        Me.JS_Label16.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.ForeColor = System.Drawing.Color.White
        Me.JS_Label16.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label16.GradientRightToLeft = False
        Me.JS_Label16.Location = New System.Drawing.Point(653, 54)
        Me.JS_Label16.Name = "JS_Label16"
        Me.JS_Label16.Size = New System.Drawing.Size(103, 20)
        Me.JS_Label16.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label16.TabIndex = 41
        Me.JS_Label16.Text = "Bộ phận:"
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
        Me.JS_Label17.Location = New System.Drawing.Point(653, 32)
        Me.JS_Label17.Name = "JS_Label17"
        Me.JS_Label17.Size = New System.Drawing.Size(103, 20)
        Me.JS_Label17.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.TabIndex = 39
        Me.JS_Label17.Text = "Điều khoản t.toán:"
        Me.JS_Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label17.UseGradient = False
        '
        'cmbDebtPayAcctID
        '
        Me.cmbDebtPayAcctID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbDebtPayAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDebtPayAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbDebtPayAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDebtPayAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDebtPayAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDebtPayAcctID.Border.Class = "TextBoxBorder"
        Me.cmbDebtPayAcctID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbDebtPayAcctID.Cached = Nothing
        Me.cmbDebtPayAcctID.CacheID = Nothing
        Me.cmbDebtPayAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbDebtPayAcctID.ColumnHeadersVisible = True
        Me.cmbDebtPayAcctID.ColumnShow = CType(2, Byte)
        Me.cmbDebtPayAcctID.FillterVisible = False
        Me.cmbDebtPayAcctID.FocusHighlightEnabled = True
        Me.cmbDebtPayAcctID.iAllow = 0
        Me.cmbDebtPayAcctID.iOption = 0
        Me.cmbDebtPayAcctID.IsASCII = True
        Me.cmbDebtPayAcctID.IsEmbed = False
        Me.cmbDebtPayAcctID.IsUseSP = False
        Me.cmbDebtPayAcctID.Location = New System.Drawing.Point(328, 142)
        Me.cmbDebtPayAcctID.LockedEdit = True
        Me.cmbDebtPayAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbDebtPayAcctID.Name = "cmbDebtPayAcctID"
        Me.cmbDebtPayAcctID.PreventEnterBeep = True
        Me.cmbDebtPayAcctID.RowHeadersVisible = True
        Me.cmbDebtPayAcctID.SelectedIndex = -1
        Me.cmbDebtPayAcctID.SelectedValue = ""
        Me.cmbDebtPayAcctID.Size = New System.Drawing.Size(98, 20)
        Me.cmbDebtPayAcctID.SQLSearchID = Nothing
        Me.cmbDebtPayAcctID.SQLValueMember = Nothing
        Me.cmbDebtPayAcctID.TabIndex = 33
        '
        'cmbDebtRecAcctID
        '
        Me.cmbDebtRecAcctID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbDebtRecAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDebtRecAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbDebtRecAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDebtRecAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDebtRecAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDebtRecAcctID.Border.Class = "TextBoxBorder"
        Me.cmbDebtRecAcctID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbDebtRecAcctID.Cached = Nothing
        Me.cmbDebtRecAcctID.CacheID = Nothing
        Me.cmbDebtRecAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbDebtRecAcctID.ColumnHeadersVisible = True
        Me.cmbDebtRecAcctID.ColumnShow = CType(2, Byte)
        Me.cmbDebtRecAcctID.FillterVisible = False
        Me.cmbDebtRecAcctID.FocusHighlightEnabled = True
        Me.cmbDebtRecAcctID.iAllow = 0
        Me.cmbDebtRecAcctID.iOption = 0
        Me.cmbDebtRecAcctID.IsASCII = True
        Me.cmbDebtRecAcctID.IsEmbed = False
        Me.cmbDebtRecAcctID.IsUseSP = False
        Me.cmbDebtRecAcctID.Location = New System.Drawing.Point(118, 142)
        Me.cmbDebtRecAcctID.LockedEdit = True
        Me.cmbDebtRecAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbDebtRecAcctID.Name = "cmbDebtRecAcctID"
        Me.cmbDebtRecAcctID.PreventEnterBeep = True
        Me.cmbDebtRecAcctID.RowHeadersVisible = True
        Me.cmbDebtRecAcctID.SelectedIndex = -1
        Me.cmbDebtRecAcctID.SelectedValue = ""
        Me.cmbDebtRecAcctID.Size = New System.Drawing.Size(98, 20)
        Me.cmbDebtRecAcctID.SQLSearchID = Nothing
        Me.cmbDebtRecAcctID.SQLValueMember = Nothing
        Me.cmbDebtRecAcctID.TabIndex = 31
        '
        'JS_Label15
        '
        Me.JS_Label15.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.ForeColor = System.Drawing.Color.White
        Me.JS_Label15.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label15.GradientRightToLeft = False
        Me.JS_Label15.Location = New System.Drawing.Point(222, 142)
        Me.JS_Label15.Name = "JS_Label15"
        Me.JS_Label15.Size = New System.Drawing.Size(103, 20)
        Me.JS_Label15.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.TabIndex = 32
        Me.JS_Label15.Text = "Tài khoản phải trả:"
        Me.JS_Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label15.UseGradient = False
        '
        'JS_Label14
        '
        Me.JS_Label14.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.ForeColor = System.Drawing.Color.White
        Me.JS_Label14.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label14.GradientRightToLeft = False
        Me.JS_Label14.Location = New System.Drawing.Point(12, 142)
        Me.JS_Label14.Name = "JS_Label14"
        Me.JS_Label14.Size = New System.Drawing.Size(103, 20)
        Me.JS_Label14.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.TabIndex = 30
        Me.JS_Label14.Text = "Tài khoản phải thu:"
        Me.JS_Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label14.UseGradient = False
        '
        'txtMobile
        '
        Me.txtMobile.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtMobile.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMobile.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMobile.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMobile.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMobile.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMobile.Border.Class = "TextBoxBorder"
        Me.txtMobile.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMobile.FocusHighlightEnabled = True
        Me.txtMobile.IsASCII = False
        Me.txtMobile.Location = New System.Drawing.Point(516, 98)
        Me.txtMobile.LockedEdit = True
        Me.txtMobile.MaxLength = 50
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.PreventEnterBeep = True
        Me.txtMobile.Size = New System.Drawing.Size(120, 20)
        Me.txtMobile.TabIndex = 23
        '
        'JS_Label13
        '
        Me.JS_Label13.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.ForeColor = System.Drawing.Color.White
        Me.JS_Label13.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label13.GradientRightToLeft = False
        Me.JS_Label13.Location = New System.Drawing.Point(432, 98)
        Me.JS_Label13.Name = "JS_Label13"
        Me.JS_Label13.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label13.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.TabIndex = 22
        Me.JS_Label13.Text = "Di động:"
        Me.JS_Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label13.UseGradient = False
        '
        'txtBankAddress
        '
        Me.txtBankAddress.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtBankAddress.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBankAddress.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtBankAddress.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBankAddress.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBankAddress.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBankAddress.Border.Class = "TextBoxBorder"
        Me.txtBankAddress.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBankAddress.FocusHighlightEnabled = True
        Me.txtBankAddress.IsASCII = False
        Me.txtBankAddress.Location = New System.Drawing.Point(516, 120)
        Me.txtBankAddress.LockedEdit = True
        Me.txtBankAddress.MaxLength = 100
        Me.txtBankAddress.Name = "txtBankAddress"
        Me.txtBankAddress.PreventEnterBeep = True
        Me.txtBankAddress.Size = New System.Drawing.Size(120, 20)
        Me.txtBankAddress.TabIndex = 29
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label10.GradientRightToLeft = False
        Me.JS_Label10.Location = New System.Drawing.Point(432, 120)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label10.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.TabIndex = 28
        Me.JS_Label10.Text = "Địa chỉ N.Hàng"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
        '
        'txtBankName
        '
        Me.txtBankName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtBankName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBankName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtBankName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBankName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBankName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBankName.Border.Class = "TextBoxBorder"
        Me.txtBankName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBankName.FocusHighlightEnabled = True
        Me.txtBankName.IsASCII = False
        Me.txtBankName.Location = New System.Drawing.Point(306, 120)
        Me.txtBankName.LockedEdit = True
        Me.txtBankName.MaxLength = 100
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.PreventEnterBeep = True
        Me.txtBankName.Size = New System.Drawing.Size(120, 20)
        Me.txtBankName.TabIndex = 27
        '
        'JS_Label11
        '
        Me.JS_Label11.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label11.GradientRightToLeft = False
        Me.JS_Label11.Location = New System.Drawing.Point(222, 120)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label11.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.TabIndex = 26
        Me.JS_Label11.Text = "Tại ngân hàng:"
        Me.JS_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label11.UseGradient = False
        '
        'txtBankNo
        '
        Me.txtBankNo.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtBankNo.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBankNo.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtBankNo.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBankNo.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBankNo.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBankNo.Border.Class = "TextBoxBorder"
        Me.txtBankNo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBankNo.FocusHighlightEnabled = True
        Me.txtBankNo.IsASCII = False
        Me.txtBankNo.Location = New System.Drawing.Point(96, 120)
        Me.txtBankNo.LockedEdit = True
        Me.txtBankNo.MaxLength = 50
        Me.txtBankNo.Name = "txtBankNo"
        Me.txtBankNo.PreventEnterBeep = True
        Me.txtBankNo.Size = New System.Drawing.Size(120, 20)
        Me.txtBankNo.TabIndex = 25
        '
        'JS_Label12
        '
        Me.JS_Label12.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.ForeColor = System.Drawing.Color.White
        Me.JS_Label12.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label12.GradientRightToLeft = False
        Me.JS_Label12.Location = New System.Drawing.Point(12, 120)
        Me.JS_Label12.Name = "JS_Label12"
        Me.JS_Label12.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label12.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.TabIndex = 24
        Me.JS_Label12.Text = "Tài khoản NH:"
        Me.JS_Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label12.UseGradient = False
        '
        'txtTitle
        '
        Me.txtTitle.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtTitle.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTitle.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtTitle.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTitle.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTitle.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTitle.Border.Class = "TextBoxBorder"
        Me.txtTitle.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTitle.FocusHighlightEnabled = True
        Me.txtTitle.IsASCII = False
        Me.txtTitle.Location = New System.Drawing.Point(306, 98)
        Me.txtTitle.LockedEdit = True
        Me.txtTitle.MaxLength = 50
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.PreventEnterBeep = True
        Me.txtTitle.Size = New System.Drawing.Size(120, 20)
        Me.txtTitle.TabIndex = 21
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(222, 98)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 20
        Me.JS_Label8.Text = "Chức vụ:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        '
        'txtContact
        '
        Me.txtContact.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtContact.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtContact.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtContact.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtContact.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtContact.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtContact.Border.Class = "TextBoxBorder"
        Me.txtContact.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtContact.FocusHighlightEnabled = True
        Me.txtContact.IsASCII = False
        Me.txtContact.Location = New System.Drawing.Point(96, 98)
        Me.txtContact.LockedEdit = True
        Me.txtContact.MaxLength = 100
        Me.txtContact.Name = "txtContact"
        Me.txtContact.PreventEnterBeep = True
        Me.txtContact.Size = New System.Drawing.Size(120, 20)
        Me.txtContact.TabIndex = 19
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label9.GradientRightToLeft = False
        Me.JS_Label9.Location = New System.Drawing.Point(12, 98)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 18
        Me.JS_Label9.Text = "Người liên hệ:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label9.UseGradient = False
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtEmail.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtEmail.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtEmail.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtEmail.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtEmail.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtEmail.Border.Class = "TextBoxBorder"
        Me.txtEmail.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtEmail.FocusHighlightEnabled = True
        Me.txtEmail.IsASCII = False
        Me.txtEmail.Location = New System.Drawing.Point(516, 76)
        Me.txtEmail.LockedEdit = True
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.PreventEnterBeep = True
        Me.txtEmail.Size = New System.Drawing.Size(120, 20)
        Me.txtEmail.TabIndex = 17
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(432, 76)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 16
        Me.JS_Label7.Text = "Email:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'txtFax
        '
        Me.txtFax.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtFax.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFax.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtFax.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFax.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFax.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFax.Border.Class = "TextBoxBorder"
        Me.txtFax.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFax.FocusHighlightEnabled = True
        Me.txtFax.IsASCII = False
        Me.txtFax.Location = New System.Drawing.Point(306, 76)
        Me.txtFax.LockedEdit = True
        Me.txtFax.MaxLength = 50
        Me.txtFax.Name = "txtFax"
        Me.txtFax.PreventEnterBeep = True
        Me.txtFax.Size = New System.Drawing.Size(120, 20)
        Me.txtFax.TabIndex = 15
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(222, 76)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 14
        Me.JS_Label6.Text = "Fax:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'txtTel
        '
        Me.txtTel.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtTel.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTel.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtTel.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTel.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTel.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTel.Border.Class = "TextBoxBorder"
        Me.txtTel.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTel.FocusHighlightEnabled = True
        Me.txtTel.IsASCII = False
        Me.txtTel.Location = New System.Drawing.Point(96, 76)
        Me.txtTel.LockedEdit = True
        Me.txtTel.MaxLength = 50
        Me.txtTel.Name = "txtTel"
        Me.txtTel.PreventEnterBeep = True
        Me.txtTel.Size = New System.Drawing.Size(120, 20)
        Me.txtTel.TabIndex = 13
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
        Me.JS_Label5.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 12
        Me.JS_Label5.Text = "Điện thoại:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'chkIsEmployee
        '
        Me.chkIsEmployee.AutoSize = True
        Me.chkIsEmployee.Location = New System.Drawing.Point(447, 11)
        Me.chkIsEmployee.LockedEdit = True
        Me.chkIsEmployee.Name = "chkIsEmployee"
        Me.chkIsEmployee.Size = New System.Drawing.Size(74, 18)
        Me.chkIsEmployee.TabIndex = 5
        Me.chkIsEmployee.TabStop = False
        Me.chkIsEmployee.Text = "Nhân viên"
        Me.chkIsEmployee.UseVisualStyleBackColor = True
        '
        'chkIsVendor
        '
        Me.chkIsVendor.AutoSize = True
        Me.chkIsVendor.Location = New System.Drawing.Point(348, 11)
        Me.chkIsVendor.LockedEdit = True
        Me.chkIsVendor.Name = "chkIsVendor"
        Me.chkIsVendor.Size = New System.Drawing.Size(93, 18)
        Me.chkIsVendor.TabIndex = 4
        Me.chkIsVendor.TabStop = False
        Me.chkIsVendor.Text = "Nhà cung cấp"
        Me.chkIsVendor.UseVisualStyleBackColor = True
        '
        'txtCodeID
        '
        Me.txtCodeID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtCodeID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCodeID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtCodeID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCodeID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCodeID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCodeID.Border.Class = "TextBoxBorder"
        Me.txtCodeID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCodeID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodeID.FocusHighlightEnabled = True
        Me.txtCodeID.IsASCII = True
        Me.txtCodeID.Location = New System.Drawing.Point(222, 10)
        Me.txtCodeID.LockedEdit = True
        Me.txtCodeID.MaxLength = 3
        Me.txtCodeID.Name = "txtCodeID"
        Me.txtCodeID.PreventEnterBeep = True
        Me.txtCodeID.Size = New System.Drawing.Size(30, 20)
        Me.txtCodeID.TabIndex = 2
        '
        'txtTAXCode
        '
        Me.txtTAXCode.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtTAXCode.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTAXCode.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtTAXCode.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTAXCode.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTAXCode.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtTAXCode.Border.Class = "TextBoxBorder"
        Me.txtTAXCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTAXCode.FocusHighlightEnabled = True
        Me.txtTAXCode.IsASCII = False
        Me.txtTAXCode.Location = New System.Drawing.Point(516, 32)
        Me.txtTAXCode.LockedEdit = True
        Me.txtTAXCode.MaxLength = 50
        Me.txtTAXCode.Name = "txtTAXCode"
        Me.txtTAXCode.PreventEnterBeep = True
        Me.txtTAXCode.Size = New System.Drawing.Size(120, 20)
        Me.txtTAXCode.TabIndex = 9
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(432, 32)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 8
        Me.JS_Label4.Text = "Mã số thuế:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'chkIsCustomer
        '
        Me.chkIsCustomer.AutoSize = True
        Me.chkIsCustomer.Location = New System.Drawing.Point(258, 11)
        Me.chkIsCustomer.LockedEdit = True
        Me.chkIsCustomer.Name = "chkIsCustomer"
        Me.chkIsCustomer.Size = New System.Drawing.Size(84, 18)
        Me.chkIsCustomer.TabIndex = 3
        Me.chkIsCustomer.TabStop = False
        Me.chkIsCustomer.Text = "Khách hàng"
        Me.chkIsCustomer.UseVisualStyleBackColor = True
        '
        'txtAddress
        '
        Me.txtAddress.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtAddress.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAddress.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtAddress.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAddress.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAddress.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAddress.Border.Class = "TextBoxBorder"
        Me.txtAddress.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAddress.FocusHighlightEnabled = True
        Me.txtAddress.IsASCII = False
        Me.txtAddress.Location = New System.Drawing.Point(96, 54)
        Me.txtAddress.LockedEdit = True
        Me.txtAddress.MaxLength = 250
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.PreventEnterBeep = True
        Me.txtAddress.Size = New System.Drawing.Size(540, 20)
        Me.txtAddress.TabIndex = 11
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 10
        Me.JS_Label3.Text = "Địa chỉ:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'chkIsLocked
        '
        Me.chkIsLocked.AutoSize = True
        Me.chkIsLocked.Location = New System.Drawing.Point(653, 10)
        Me.chkIsLocked.LockedEdit = True
        Me.chkIsLocked.Name = "chkIsLocked"
        Me.chkIsLocked.Size = New System.Drawing.Size(101, 18)
        Me.chkIsLocked.TabIndex = 37
        Me.chkIsLocked.TabStop = False
        Me.chkIsLocked.Text = "Ngưng sử dụng"
        Me.chkIsLocked.UseVisualStyleBackColor = True
        '
        'txtObjectName
        '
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
        Me.txtObjectName.FocusHighlightEnabled = True
        Me.txtObjectName.IsASCII = False
        Me.txtObjectName.Location = New System.Drawing.Point(96, 32)
        Me.txtObjectName.LockedEdit = True
        Me.txtObjectName.MaxLength = 250
        Me.txtObjectName.Name = "txtObjectName"
        Me.txtObjectName.PreventEnterBeep = True
        Me.txtObjectName.Size = New System.Drawing.Size(330, 20)
        Me.txtObjectName.TabIndex = 7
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
        Me.JS_Label2.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 6
        Me.JS_Label2.Text = "Tên đối tượng:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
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
        Me.txtObjectID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObjectID.FocusHighlightEnabled = True
        Me.txtObjectID.IsASCII = True
        Me.txtObjectID.Location = New System.Drawing.Point(96, 10)
        Me.txtObjectID.LockedEdit = True
        Me.txtObjectID.MaxLength = 20
        Me.txtObjectID.Name = "txtObjectID"
        Me.txtObjectID.PreventEnterBeep = True
        Me.txtObjectID.Size = New System.Drawing.Size(120, 20)
        Me.txtObjectID.TabIndex = 1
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
        Me.JS_Label1.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Mã đối tượng:"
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
        Me.JS_ActionBar1.iPri = 0
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(5, 206)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = True
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(998, 26)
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
        Me.Panel1.Location = New System.Drawing.Point(5, 237)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(998, 119)
        Me.Panel1.TabIndex = 3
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
        Me.dgvList.Size = New System.Drawing.Size(998, 119)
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
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel1)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel2)
        Me.SuperTabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SuperTabControl1.Location = New System.Drawing.Point(5, 5)
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.ReorderTabsEnabled = True
        Me.SuperTabControl1.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl1.SelectedTabIndex = 0
        Me.SuperTabControl1.Size = New System.Drawing.Size(998, 196)
        Me.SuperTabControl1.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl1.TabIndex = 0
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2})
        Me.SuperTabControl1.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.OneNote2007
        Me.SuperTabControl1.Text = "SuperTabControl1"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.JS_Panel1)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(998, 173)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "Thông tin chung"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.JS_Panel2)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(998, 173)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        '
        'JS_Panel2
        '
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.JS_GroupBox2)
        Me.JS_Panel2.Controls.Add(Me.JS_GroupBox1)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel2.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(998, 173)
        Me.JS_Panel2.TabIndex = 0
        Me.JS_Panel2.Value = 0
        '
        'JS_GroupBox2
        '
        Me.JS_GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox2.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox2.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox2.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.None
        Me.JS_GroupBox2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox2.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox2.BorderThickness = 1.0!
        Me.JS_GroupBox2.BorderTitle = False
        Me.JS_GroupBox2.Controls.Add(Me.chkIsDenyPayment)
        Me.JS_GroupBox2.Controls.Add(Me.chkIsDenySelling)
        Me.JS_GroupBox2.Controls.Add(Me.chkIsBorrow)
        Me.JS_GroupBox2.Controls.Add(Me.txtInvCode)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label34)
        Me.JS_GroupBox2.Controls.Add(Me.txtInvForm)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label33)
        Me.JS_GroupBox2.Controls.Add(Me.txtInvSeri)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label29)
        Me.JS_GroupBox2.Controls.Add(Me.chkIsOversea)
        Me.JS_GroupBox2.Controls.Add(Me.chkIsNoneVAT)
        Me.JS_GroupBox2.Controls.Add(Me.txtRemarks)
        Me.JS_GroupBox2.Controls.Add(Me.txtBuyEmail)
        Me.JS_GroupBox2.Controls.Add(Me.txtBuyMobile)
        Me.JS_GroupBox2.Controls.Add(Me.txtBuyer)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label24)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label30)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label31)
        Me.JS_GroupBox2.Controls.Add(Me.JS_Label32)
        Me.JS_GroupBox2.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox2.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox2.Location = New System.Drawing.Point(250, 2)
        Me.JS_GroupBox2.Name = "JS_GroupBox2"
        Me.JS_GroupBox2.PaintGroupBox = True
        Me.JS_GroupBox2.RoundCorners = 3
        Me.JS_GroupBox2.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox2.ShadowControl = False
        Me.JS_GroupBox2.ShadowThickness = 3
        Me.JS_GroupBox2.Size = New System.Drawing.Size(736, 161)
        Me.JS_GroupBox2.TabIndex = 1
        Me.JS_GroupBox2.TabStop = False
        Me.JS_GroupBox2.Text = "Thông tin khác"
        Me.JS_GroupBox2.Value = 0
        '
        'chkIsDenyPayment
        '
        Me.chkIsDenyPayment.AutoSize = True
        Me.chkIsDenyPayment.Location = New System.Drawing.Point(503, 43)
        Me.chkIsDenyPayment.LockedEdit = True
        Me.chkIsDenyPayment.Name = "chkIsDenyPayment"
        Me.chkIsDenyPayment.Size = New System.Drawing.Size(141, 18)
        Me.chkIsDenyPayment.TabIndex = 15
        Me.chkIsDenyPayment.TabStop = False
        Me.chkIsDenyPayment.Text = "Cấm thanh toán (trả) nợ"
        Me.chkIsDenyPayment.UseVisualStyleBackColor = True
        '
        'chkIsDenySelling
        '
        Me.chkIsDenySelling.AutoSize = True
        Me.chkIsDenySelling.Location = New System.Drawing.Point(503, 21)
        Me.chkIsDenySelling.LockedEdit = True
        Me.chkIsDenySelling.Name = "chkIsDenySelling"
        Me.chkIsDenySelling.Size = New System.Drawing.Size(141, 18)
        Me.chkIsDenySelling.TabIndex = 14
        Me.chkIsDenySelling.TabStop = False
        Me.chkIsDenySelling.Text = "Cấm giao dịch bán hàng"
        Me.chkIsDenySelling.UseVisualStyleBackColor = True
        '
        'chkIsBorrow
        '
        Me.chkIsBorrow.AutoSize = True
        Me.chkIsBorrow.Location = New System.Drawing.Point(503, 113)
        Me.chkIsBorrow.LockedEdit = True
        Me.chkIsBorrow.Name = "chkIsBorrow"
        Me.chkIsBorrow.Size = New System.Drawing.Size(176, 18)
        Me.chkIsBorrow.TabIndex = 18
        Me.chkIsBorrow.TabStop = False
        Me.chkIsBorrow.Text = "Khách hàng có SO cần vay NH"
        Me.chkIsBorrow.UseVisualStyleBackColor = True
        '
        'txtInvCode
        '
        Me.txtInvCode.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtInvCode.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvCode.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvCode.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvCode.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvCode.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvCode.Border.Class = "TextBoxBorder"
        Me.txtInvCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInvCode.FocusHighlightEnabled = True
        Me.txtInvCode.IsASCII = False
        Me.txtInvCode.Location = New System.Drawing.Point(406, 42)
        Me.txtInvCode.LockedEdit = True
        Me.txtInvCode.MaxLength = 100
        Me.txtInvCode.Name = "txtInvCode"
        Me.txtInvCode.PreventEnterBeep = True
        Me.txtInvCode.Size = New System.Drawing.Size(91, 20)
        Me.txtInvCode.TabIndex = 9
        '
        'JS_Label34
        '
        Me.JS_Label34.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label34.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label34.ForeColor = System.Drawing.Color.White
        Me.JS_Label34.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label34.GradientRightToLeft = False
        Me.JS_Label34.Location = New System.Drawing.Point(319, 42)
        Me.JS_Label34.Name = "JS_Label34"
        Me.JS_Label34.Size = New System.Drawing.Size(85, 20)
        Me.JS_Label34.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label34.TabIndex = 8
        Me.JS_Label34.Text = "Ký hiệu mẫu HĐ"
        Me.JS_Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label34.UseGradient = False
        '
        'txtInvForm
        '
        Me.txtInvForm.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtInvForm.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvForm.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvForm.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvForm.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvForm.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvForm.Border.Class = "TextBoxBorder"
        Me.txtInvForm.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvForm.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInvForm.FocusHighlightEnabled = True
        Me.txtInvForm.IsASCII = False
        Me.txtInvForm.Location = New System.Drawing.Point(406, 20)
        Me.txtInvForm.LockedEdit = True
        Me.txtInvForm.MaxLength = 100
        Me.txtInvForm.Name = "txtInvForm"
        Me.txtInvForm.PreventEnterBeep = True
        Me.txtInvForm.Size = New System.Drawing.Size(91, 20)
        Me.txtInvForm.TabIndex = 7
        '
        'JS_Label33
        '
        Me.JS_Label33.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label33.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label33.ForeColor = System.Drawing.Color.White
        Me.JS_Label33.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label33.GradientRightToLeft = False
        Me.JS_Label33.Location = New System.Drawing.Point(319, 20)
        Me.JS_Label33.Name = "JS_Label33"
        Me.JS_Label33.Size = New System.Drawing.Size(85, 20)
        Me.JS_Label33.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label33.TabIndex = 6
        Me.JS_Label33.Text = "Mẫu HĐ:"
        Me.JS_Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label33.UseGradient = False
        '
        'txtInvSeri
        '
        Me.txtInvSeri.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtInvSeri.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvSeri.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvSeri.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvSeri.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvSeri.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvSeri.Border.Class = "TextBoxBorder"
        Me.txtInvSeri.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvSeri.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInvSeri.FocusHighlightEnabled = True
        Me.txtInvSeri.IsASCII = False
        Me.txtInvSeri.Location = New System.Drawing.Point(406, 64)
        Me.txtInvSeri.LockedEdit = True
        Me.txtInvSeri.MaxLength = 100
        Me.txtInvSeri.Name = "txtInvSeri"
        Me.txtInvSeri.PreventEnterBeep = True
        Me.txtInvSeri.Size = New System.Drawing.Size(91, 20)
        Me.txtInvSeri.TabIndex = 11
        '
        'JS_Label29
        '
        Me.JS_Label29.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label29.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label29.ForeColor = System.Drawing.Color.White
        Me.JS_Label29.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label29.GradientRightToLeft = False
        Me.JS_Label29.Location = New System.Drawing.Point(319, 64)
        Me.JS_Label29.Name = "JS_Label29"
        Me.JS_Label29.Size = New System.Drawing.Size(85, 20)
        Me.JS_Label29.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label29.TabIndex = 10
        Me.JS_Label29.Text = "Ký hiệu HĐ:"
        Me.JS_Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label29.UseGradient = False
        '
        'chkIsOversea
        '
        Me.chkIsOversea.AutoSize = True
        Me.chkIsOversea.Location = New System.Drawing.Point(503, 65)
        Me.chkIsOversea.LockedEdit = True
        Me.chkIsOversea.Name = "chkIsOversea"
        Me.chkIsOversea.Size = New System.Drawing.Size(151, 18)
        Me.chkIsOversea.TabIndex = 16
        Me.chkIsOversea.TabStop = False
        Me.chkIsOversea.Text = "Đối tượng xuất/nhập khẩu"
        Me.chkIsOversea.UseVisualStyleBackColor = True
        '
        'chkIsNoneVAT
        '
        Me.chkIsNoneVAT.AutoSize = True
        Me.chkIsNoneVAT.Location = New System.Drawing.Point(503, 89)
        Me.chkIsNoneVAT.LockedEdit = True
        Me.chkIsNoneVAT.Name = "chkIsNoneVAT"
        Me.chkIsNoneVAT.Size = New System.Drawing.Size(164, 18)
        Me.chkIsNoneVAT.TabIndex = 17
        Me.chkIsNoneVAT.TabStop = False
        Me.chkIsNoneVAT.Text = "Đối tượng không có hóa đơn"
        Me.chkIsNoneVAT.UseVisualStyleBackColor = True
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
        Me.txtRemarks.FocusHighlightEnabled = True
        Me.txtRemarks.IsASCII = False
        Me.txtRemarks.Location = New System.Drawing.Point(117, 86)
        Me.txtRemarks.LockedEdit = True
        Me.txtRemarks.MaxLength = 250
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.PreventEnterBeep = True
        Me.txtRemarks.Size = New System.Drawing.Size(380, 58)
        Me.txtRemarks.TabIndex = 13
        '
        'txtBuyEmail
        '
        Me.txtBuyEmail.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtBuyEmail.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBuyEmail.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtBuyEmail.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBuyEmail.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBuyEmail.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBuyEmail.Border.Class = "TextBoxBorder"
        Me.txtBuyEmail.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBuyEmail.FocusHighlightEnabled = True
        Me.txtBuyEmail.IsASCII = False
        Me.txtBuyEmail.Location = New System.Drawing.Point(117, 64)
        Me.txtBuyEmail.LockedEdit = True
        Me.txtBuyEmail.MaxLength = 100
        Me.txtBuyEmail.Name = "txtBuyEmail"
        Me.txtBuyEmail.PreventEnterBeep = True
        Me.txtBuyEmail.Size = New System.Drawing.Size(196, 20)
        Me.txtBuyEmail.TabIndex = 5
        '
        'txtBuyMobile
        '
        Me.txtBuyMobile.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtBuyMobile.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBuyMobile.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtBuyMobile.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBuyMobile.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBuyMobile.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBuyMobile.Border.Class = "TextBoxBorder"
        Me.txtBuyMobile.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBuyMobile.FocusHighlightEnabled = True
        Me.txtBuyMobile.IsASCII = False
        Me.txtBuyMobile.Location = New System.Drawing.Point(117, 42)
        Me.txtBuyMobile.LockedEdit = True
        Me.txtBuyMobile.MaxLength = 100
        Me.txtBuyMobile.Name = "txtBuyMobile"
        Me.txtBuyMobile.PreventEnterBeep = True
        Me.txtBuyMobile.Size = New System.Drawing.Size(196, 20)
        Me.txtBuyMobile.TabIndex = 3
        '
        'txtBuyer
        '
        Me.txtBuyer.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtBuyer.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBuyer.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtBuyer.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBuyer.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBuyer.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBuyer.Border.Class = "TextBoxBorder"
        Me.txtBuyer.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBuyer.FocusHighlightEnabled = True
        Me.txtBuyer.IsASCII = False
        Me.txtBuyer.Location = New System.Drawing.Point(117, 20)
        Me.txtBuyer.LockedEdit = True
        Me.txtBuyer.MaxLength = 100
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.PreventEnterBeep = True
        Me.txtBuyer.Size = New System.Drawing.Size(196, 20)
        Me.txtBuyer.TabIndex = 1
        '
        'JS_Label24
        '
        Me.JS_Label24.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.ForeColor = System.Drawing.Color.White
        Me.JS_Label24.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label24.GradientRightToLeft = False
        Me.JS_Label24.Location = New System.Drawing.Point(12, 20)
        Me.JS_Label24.Name = "JS_Label24"
        Me.JS_Label24.Size = New System.Drawing.Size(103, 20)
        Me.JS_Label24.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label24.TabIndex = 0
        Me.JS_Label24.Text = "Người giao dịch:"
        Me.JS_Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label24.UseGradient = False
        '
        'JS_Label30
        '
        Me.JS_Label30.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label30.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label30.ForeColor = System.Drawing.Color.White
        Me.JS_Label30.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label30.GradientRightToLeft = False
        Me.JS_Label30.Location = New System.Drawing.Point(12, 86)
        Me.JS_Label30.Name = "JS_Label30"
        Me.JS_Label30.Size = New System.Drawing.Size(103, 20)
        Me.JS_Label30.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label30.TabIndex = 12
        Me.JS_Label30.Text = "Ghi chú:"
        Me.JS_Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label30.UseGradient = False
        '
        'JS_Label31
        '
        Me.JS_Label31.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label31.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label31.ForeColor = System.Drawing.Color.White
        Me.JS_Label31.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label31.GradientRightToLeft = False
        Me.JS_Label31.Location = New System.Drawing.Point(12, 64)
        Me.JS_Label31.Name = "JS_Label31"
        Me.JS_Label31.Size = New System.Drawing.Size(103, 20)
        Me.JS_Label31.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label31.TabIndex = 4
        Me.JS_Label31.Text = "Email:"
        Me.JS_Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label31.UseGradient = False
        '
        'JS_Label32
        '
        Me.JS_Label32.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label32.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label32.ForeColor = System.Drawing.Color.White
        Me.JS_Label32.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label32.GradientRightToLeft = False
        Me.JS_Label32.Location = New System.Drawing.Point(12, 42)
        Me.JS_Label32.Name = "JS_Label32"
        Me.JS_Label32.Size = New System.Drawing.Size(103, 20)
        Me.JS_Label32.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label32.TabIndex = 2
        Me.JS_Label32.Text = "Điện thoại:"
        Me.JS_Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label32.UseGradient = False
        '
        'JS_GroupBox1
        '
        Me.JS_GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox1.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox1.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox1.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.None
        Me.JS_GroupBox1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox1.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox1.BorderThickness = 1.0!
        Me.JS_GroupBox1.BorderTitle = False
        Me.JS_GroupBox1.Controls.Add(Me.cmbUserID)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label23)
        Me.JS_GroupBox1.Controls.Add(Me.cmbACode1ID)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label21)
        Me.JS_GroupBox1.Controls.Add(Me.cmbACode5ID)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label25)
        Me.JS_GroupBox1.Controls.Add(Me.cmbACode4ID)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label26)
        Me.JS_GroupBox1.Controls.Add(Me.cmbACode3ID)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label27)
        Me.JS_GroupBox1.Controls.Add(Me.cmbACode2ID)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label28)
        Me.JS_GroupBox1.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox1.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox1.Location = New System.Drawing.Point(12, 2)
        Me.JS_GroupBox1.Name = "JS_GroupBox1"
        Me.JS_GroupBox1.PaintGroupBox = True
        Me.JS_GroupBox1.RoundCorners = 3
        Me.JS_GroupBox1.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox1.ShadowControl = False
        Me.JS_GroupBox1.ShadowThickness = 3
        Me.JS_GroupBox1.Size = New System.Drawing.Size(232, 161)
        Me.JS_GroupBox1.TabIndex = 0
        Me.JS_GroupBox1.TabStop = False
        Me.JS_GroupBox1.Text = "Mã phân tích"
        Me.JS_GroupBox1.Value = 0
        '
        'cmbACode1ID
        '
        Me.cmbACode1ID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbACode1ID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode1ID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbACode1ID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode1ID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode1ID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode1ID.Border.Class = "TextBoxBorder"
        Me.cmbACode1ID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbACode1ID.Cached = Nothing
        Me.cmbACode1ID.CacheID = Nothing
        Me.cmbACode1ID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbACode1ID.ColumnHeadersVisible = True
        Me.cmbACode1ID.ColumnShow = CType(2, Byte)
        Me.cmbACode1ID.FillterVisible = False
        Me.cmbACode1ID.FocusHighlightEnabled = True
        Me.cmbACode1ID.iAllow = 0
        Me.cmbACode1ID.iOption = 0
        Me.cmbACode1ID.IsASCII = True
        Me.cmbACode1ID.IsEmbed = False
        Me.cmbACode1ID.IsUseSP = False
        Me.cmbACode1ID.Location = New System.Drawing.Point(118, 20)
        Me.cmbACode1ID.LockedEdit = True
        Me.cmbACode1ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode1ID.Name = "cmbACode1ID"
        Me.cmbACode1ID.PreventEnterBeep = True
        Me.cmbACode1ID.RowHeadersVisible = True
        Me.cmbACode1ID.SelectedIndex = -1
        Me.cmbACode1ID.SelectedValue = ""
        Me.cmbACode1ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode1ID.SQLSearchID = Nothing
        Me.cmbACode1ID.SQLValueMember = Nothing
        Me.cmbACode1ID.TabIndex = 1
        '
        'JS_Label21
        '
        Me.JS_Label21.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.ForeColor = System.Drawing.Color.White
        Me.JS_Label21.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label21.GradientRightToLeft = False
        Me.JS_Label21.Location = New System.Drawing.Point(12, 20)
        Me.JS_Label21.Name = "JS_Label21"
        Me.JS_Label21.Size = New System.Drawing.Size(103, 20)
        Me.JS_Label21.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.TabIndex = 0
        Me.JS_Label21.Text = "Mã phân tích 1:"
        Me.JS_Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label21.UseGradient = False
        '
        'cmbACode5ID
        '
        Me.cmbACode5ID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbACode5ID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode5ID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbACode5ID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode5ID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode5ID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode5ID.Border.Class = "TextBoxBorder"
        Me.cmbACode5ID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbACode5ID.Cached = Nothing
        Me.cmbACode5ID.CacheID = Nothing
        Me.cmbACode5ID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbACode5ID.ColumnHeadersVisible = True
        Me.cmbACode5ID.ColumnShow = CType(2, Byte)
        Me.cmbACode5ID.FillterVisible = False
        Me.cmbACode5ID.FocusHighlightEnabled = True
        Me.cmbACode5ID.iAllow = 0
        Me.cmbACode5ID.iOption = 0
        Me.cmbACode5ID.IsASCII = True
        Me.cmbACode5ID.IsEmbed = False
        Me.cmbACode5ID.IsUseSP = False
        Me.cmbACode5ID.Location = New System.Drawing.Point(118, 108)
        Me.cmbACode5ID.LockedEdit = True
        Me.cmbACode5ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode5ID.Name = "cmbACode5ID"
        Me.cmbACode5ID.PreventEnterBeep = True
        Me.cmbACode5ID.RowHeadersVisible = True
        Me.cmbACode5ID.SelectedIndex = -1
        Me.cmbACode5ID.SelectedValue = ""
        Me.cmbACode5ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode5ID.SQLSearchID = Nothing
        Me.cmbACode5ID.SQLValueMember = Nothing
        Me.cmbACode5ID.TabIndex = 9
        '
        'JS_Label25
        '
        Me.JS_Label25.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.ForeColor = System.Drawing.Color.White
        Me.JS_Label25.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label25.GradientRightToLeft = False
        Me.JS_Label25.Location = New System.Drawing.Point(12, 108)
        Me.JS_Label25.Name = "JS_Label25"
        Me.JS_Label25.Size = New System.Drawing.Size(103, 20)
        Me.JS_Label25.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label25.TabIndex = 8
        Me.JS_Label25.Text = "Mã phân tích 5:"
        Me.JS_Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label25.UseGradient = False
        '
        'cmbACode4ID
        '
        Me.cmbACode4ID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbACode4ID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode4ID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbACode4ID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode4ID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode4ID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode4ID.Border.Class = "TextBoxBorder"
        Me.cmbACode4ID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbACode4ID.Cached = Nothing
        Me.cmbACode4ID.CacheID = Nothing
        Me.cmbACode4ID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbACode4ID.ColumnHeadersVisible = True
        Me.cmbACode4ID.ColumnShow = CType(2, Byte)
        Me.cmbACode4ID.FillterVisible = False
        Me.cmbACode4ID.FocusHighlightEnabled = True
        Me.cmbACode4ID.iAllow = 0
        Me.cmbACode4ID.iOption = 0
        Me.cmbACode4ID.IsASCII = True
        Me.cmbACode4ID.IsEmbed = False
        Me.cmbACode4ID.IsUseSP = False
        Me.cmbACode4ID.Location = New System.Drawing.Point(118, 86)
        Me.cmbACode4ID.LockedEdit = True
        Me.cmbACode4ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode4ID.Name = "cmbACode4ID"
        Me.cmbACode4ID.PreventEnterBeep = True
        Me.cmbACode4ID.RowHeadersVisible = True
        Me.cmbACode4ID.SelectedIndex = -1
        Me.cmbACode4ID.SelectedValue = ""
        Me.cmbACode4ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode4ID.SQLSearchID = Nothing
        Me.cmbACode4ID.SQLValueMember = Nothing
        Me.cmbACode4ID.TabIndex = 7
        '
        'JS_Label26
        '
        Me.JS_Label26.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label26.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label26.ForeColor = System.Drawing.Color.White
        Me.JS_Label26.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label26.GradientRightToLeft = False
        Me.JS_Label26.Location = New System.Drawing.Point(12, 86)
        Me.JS_Label26.Name = "JS_Label26"
        Me.JS_Label26.Size = New System.Drawing.Size(103, 20)
        Me.JS_Label26.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label26.TabIndex = 6
        Me.JS_Label26.Text = "Mã phân tích 4:"
        Me.JS_Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label26.UseGradient = False
        '
        'cmbACode3ID
        '
        Me.cmbACode3ID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbACode3ID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode3ID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbACode3ID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode3ID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode3ID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode3ID.Border.Class = "TextBoxBorder"
        Me.cmbACode3ID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbACode3ID.Cached = Nothing
        Me.cmbACode3ID.CacheID = Nothing
        Me.cmbACode3ID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbACode3ID.ColumnHeadersVisible = True
        Me.cmbACode3ID.ColumnShow = CType(2, Byte)
        Me.cmbACode3ID.FillterVisible = False
        Me.cmbACode3ID.FocusHighlightEnabled = True
        Me.cmbACode3ID.iAllow = 0
        Me.cmbACode3ID.iOption = 0
        Me.cmbACode3ID.IsASCII = True
        Me.cmbACode3ID.IsEmbed = False
        Me.cmbACode3ID.IsUseSP = False
        Me.cmbACode3ID.Location = New System.Drawing.Point(118, 64)
        Me.cmbACode3ID.LockedEdit = True
        Me.cmbACode3ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode3ID.Name = "cmbACode3ID"
        Me.cmbACode3ID.PreventEnterBeep = True
        Me.cmbACode3ID.RowHeadersVisible = True
        Me.cmbACode3ID.SelectedIndex = -1
        Me.cmbACode3ID.SelectedValue = ""
        Me.cmbACode3ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode3ID.SQLSearchID = Nothing
        Me.cmbACode3ID.SQLValueMember = Nothing
        Me.cmbACode3ID.TabIndex = 5
        '
        'JS_Label27
        '
        Me.JS_Label27.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label27.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label27.ForeColor = System.Drawing.Color.White
        Me.JS_Label27.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label27.GradientRightToLeft = False
        Me.JS_Label27.Location = New System.Drawing.Point(12, 64)
        Me.JS_Label27.Name = "JS_Label27"
        Me.JS_Label27.Size = New System.Drawing.Size(103, 20)
        Me.JS_Label27.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label27.TabIndex = 4
        Me.JS_Label27.Text = "Mã phân tích 3:"
        Me.JS_Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label27.UseGradient = False
        '
        'cmbACode2ID
        '
        Me.cmbACode2ID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbACode2ID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode2ID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbACode2ID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode2ID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode2ID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbACode2ID.Border.Class = "TextBoxBorder"
        Me.cmbACode2ID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbACode2ID.Cached = Nothing
        Me.cmbACode2ID.CacheID = Nothing
        Me.cmbACode2ID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbACode2ID.ColumnHeadersVisible = True
        Me.cmbACode2ID.ColumnShow = CType(2, Byte)
        Me.cmbACode2ID.FillterVisible = False
        Me.cmbACode2ID.FocusHighlightEnabled = True
        Me.cmbACode2ID.iAllow = 0
        Me.cmbACode2ID.iOption = 0
        Me.cmbACode2ID.IsASCII = True
        Me.cmbACode2ID.IsEmbed = False
        Me.cmbACode2ID.IsUseSP = False
        Me.cmbACode2ID.Location = New System.Drawing.Point(118, 42)
        Me.cmbACode2ID.LockedEdit = True
        Me.cmbACode2ID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbACode2ID.Name = "cmbACode2ID"
        Me.cmbACode2ID.PreventEnterBeep = True
        Me.cmbACode2ID.RowHeadersVisible = True
        Me.cmbACode2ID.SelectedIndex = -1
        Me.cmbACode2ID.SelectedValue = ""
        Me.cmbACode2ID.Size = New System.Drawing.Size(100, 20)
        Me.cmbACode2ID.SQLSearchID = Nothing
        Me.cmbACode2ID.SQLValueMember = Nothing
        Me.cmbACode2ID.TabIndex = 3
        '
        'JS_Label28
        '
        Me.JS_Label28.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label28.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label28.ForeColor = System.Drawing.Color.White
        Me.JS_Label28.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label28.GradientRightToLeft = False
        Me.JS_Label28.Location = New System.Drawing.Point(12, 42)
        Me.JS_Label28.Name = "JS_Label28"
        Me.JS_Label28.Size = New System.Drawing.Size(103, 20)
        Me.JS_Label28.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label28.TabIndex = 2
        Me.JS_Label28.Text = "Mã phân tích 2:"
        Me.JS_Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label28.UseGradient = False
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "Thông tin khác"
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(5, 201)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(998, 5)
        Me.Label1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(5, 232)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(998, 5)
        Me.Label2.TabIndex = 5
        '
        'cmbUserID
        '
        Me.cmbUserID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbUserID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbUserID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbUserID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbUserID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbUserID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbUserID.Border.Class = "TextBoxBorder"
        Me.cmbUserID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbUserID.Cached = Nothing
        Me.cmbUserID.CacheID = Nothing
        Me.cmbUserID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbUserID.ColumnHeadersVisible = True
        Me.cmbUserID.ColumnShow = CType(2, Byte)
        Me.cmbUserID.FillterVisible = False
        Me.cmbUserID.FocusHighlightEnabled = True
        Me.cmbUserID.iAllow = 0
        Me.cmbUserID.iOption = 0
        Me.cmbUserID.IsASCII = True
        Me.cmbUserID.IsEmbed = False
        Me.cmbUserID.IsUseSP = False
        Me.cmbUserID.Location = New System.Drawing.Point(118, 130)
        Me.cmbUserID.LockedEdit = True
        Me.cmbUserID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbUserID.Name = "cmbUserID"
        Me.cmbUserID.PreventEnterBeep = True
        Me.cmbUserID.RowHeadersVisible = True
        Me.cmbUserID.SelectedIndex = -1
        Me.cmbUserID.SelectedValue = ""
        Me.cmbUserID.Size = New System.Drawing.Size(100, 20)
        Me.cmbUserID.SQLSearchID = Nothing
        Me.cmbUserID.SQLValueMember = Nothing
        Me.cmbUserID.TabIndex = 11
        '
        'JS_Label23
        '
        Me.JS_Label23.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.ForeColor = System.Drawing.Color.White
        Me.JS_Label23.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label23.GradientRightToLeft = False
        Me.JS_Label23.Location = New System.Drawing.Point(12, 130)
        Me.JS_Label23.Name = "JS_Label23"
        Me.JS_Label23.Size = New System.Drawing.Size(103, 20)
        Me.JS_Label23.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label23.TabIndex = 10
        Me.JS_Label23.Text = "Mã User phần mềm:"
        Me.JS_Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label23.UseGradient = False
        '
        'txtSwiftCode
        '
        Me.txtSwiftCode.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtSwiftCode.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSwiftCode.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtSwiftCode.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSwiftCode.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSwiftCode.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSwiftCode.Border.Class = "TextBoxBorder"
        Me.txtSwiftCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSwiftCode.FocusHighlightEnabled = True
        Me.txtSwiftCode.IsASCII = False
        Me.txtSwiftCode.Location = New System.Drawing.Point(516, 142)
        Me.txtSwiftCode.LockedEdit = True
        Me.txtSwiftCode.MaxLength = 100
        Me.txtSwiftCode.Name = "txtSwiftCode"
        Me.txtSwiftCode.PreventEnterBeep = True
        Me.txtSwiftCode.Size = New System.Drawing.Size(120, 20)
        Me.txtSwiftCode.TabIndex = 35
        '
        'JS_Label35
        '
        Me.JS_Label35.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label35.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label35.ForeColor = System.Drawing.Color.White
        Me.JS_Label35.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label35.GradientRightToLeft = False
        Me.JS_Label35.Location = New System.Drawing.Point(432, 142)
        Me.JS_Label35.Name = "JS_Label35"
        Me.JS_Label35.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label35.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label35.TabIndex = 34
        Me.JS_Label35.Text = "Swift code NH:"
        Me.JS_Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label35.UseGradient = False
        '
        'CF_frmObjectList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 361)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.SuperTabControl1)
        Me.KeyPreview = True
        Me.Name = "CF_frmObjectList"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Status = CType(3, Byte)
        Me.Text = "Đối tượng"
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        Me.JS_Panel2.ResumeLayout(False)
        Me.JS_GroupBox2.ResumeLayout(False)
        Me.JS_GroupBox2.PerformLayout()
        Me.JS_GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
