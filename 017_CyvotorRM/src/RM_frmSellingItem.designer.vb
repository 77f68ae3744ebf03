Partial Class RM_frmSellingItem
    Inherits Cyvotor.Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.sptList = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.JS_Panel2 = New Cyvotor.Libs.JS_Panel
        Me.JS_Label21 = New Cyvotor.Libs.JS_Label
        Me.lblRetailName = New Cyvotor.Libs.JS_Label
        Me.JS_Label20 = New Cyvotor.Libs.JS_Label
        Me.cmbRetailID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label19 = New Cyvotor.Libs.JS_Label
        Me.txtVIPEmail = New Cyvotor.Libs.JS_TextBox
        Me.txtVIPTypeName = New Cyvotor.Libs.JS_TextBox
        Me.cmbVIPTypeID = New Cyvotor.Libs.JS_ComboEx
        Me.txtVIPAddress = New Cyvotor.Libs.JS_TextBox
        Me.txtVIPMobile = New Cyvotor.Libs.JS_TextBox
        Me.txtVIPName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label18 = New Cyvotor.Libs.JS_Label
        Me.JS_Label17 = New Cyvotor.Libs.JS_Label
        Me.JS_Label14 = New Cyvotor.Libs.JS_Label
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label
        Me.nudBaseChangeAmt = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudBasePayAmt = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudBaseAmtDisc = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudBaseAmtAftVAT = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.sptDetail = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvDetail = New Cyvotor.Libs.JS_GridX
        Me.SuperTabItem5 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel6 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.JS_Panel6 = New Cyvotor.Libs.JS_Panel
        Me.JS_Panel3 = New Cyvotor.Libs.JS_Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.JS_Panel5 = New Cyvotor.Libs.JS_Panel
        Me.chkIsNoneVAT = New Cyvotor.Libs.JS_CheckBox
        Me.cldInvDate = New Cyvotor.Libs.JS_Date
        Me.chkIsHadSV = New Cyvotor.Libs.JS_CheckBox
        Me.txtInvRemarks = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label29 = New Cyvotor.Libs.JS_Label
        Me.txtInvCode = New Cyvotor.Libs.JS_TextBox
        Me.txtInvBuyer = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label15 = New Cyvotor.Libs.JS_Label
        Me.JS_Label27 = New Cyvotor.Libs.JS_Label
        Me.txtInvMode = New Cyvotor.Libs.JS_TextBox
        Me.txtInvForm = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label28 = New Cyvotor.Libs.JS_Label
        Me.JS_Label16 = New Cyvotor.Libs.JS_Label
        Me.JS_Label23 = New Cyvotor.Libs.JS_Label
        Me.txtInvSeri = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label24 = New Cyvotor.Libs.JS_Label
        Me.nudInvValue = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label25 = New Cyvotor.Libs.JS_Label
        Me.JS_Label26 = New Cyvotor.Libs.JS_Label
        Me.txtInvName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label48 = New Cyvotor.Libs.JS_Label
        Me.txtInvAddress = New Cyvotor.Libs.JS_TextBox
        Me.txtTaxCode = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label49 = New Cyvotor.Libs.JS_Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.JS_Panel4 = New Cyvotor.Libs.JS_Panel
        Me.cmbShiftID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label
        Me.chkIsLocked = New Cyvotor.Libs.JS_CheckBox
        Me.cmbVATAcctID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label36 = New Cyvotor.Libs.JS_Label
        Me.cmbDebtAcctID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label35 = New Cyvotor.Libs.JS_Label
        Me.JS_Label46 = New Cyvotor.Libs.JS_Label
        Me.cmbSalesmanID = New Cyvotor.Libs.JS_ComboEx
        Me.cmbProfileID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label22 = New Cyvotor.Libs.JS_Label
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label
        Me.txtMemoEG = New Cyvotor.Libs.JS_TextBox
        Me.cmbCusObjectID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label
        Me.txtMemoVN = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label
        Me.cldDocumentDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label12 = New Cyvotor.Libs.JS_Label
        Me.btnID = New Cyvotor.Libs.JS_Button
        Me.txtDocumentID = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label13 = New Cyvotor.Libs.JS_Label
        Me.SuperTabItem6 = New DevComponents.DotNetBar.SuperTabItem
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.sptBarcode = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.btnCash = New Cyvotor.Libs.JS_Button
        Me.btnNew = New Cyvotor.Libs.JS_Button
        Me.btnBill2 = New Cyvotor.Libs.JS_Button
        Me.btnMultiply = New Cyvotor.Libs.JS_Button
        Me.btnBill1 = New Cyvotor.Libs.JS_Button
        Me.btnDot = New Cyvotor.Libs.JS_Button
        Me.btnSave = New Cyvotor.Libs.JS_Button
        Me.btnBack = New Cyvotor.Libs.JS_Button
        Me.btnOK = New Cyvotor.Libs.JS_Button
        Me.btnNumbad000 = New Cyvotor.Libs.JS_Button
        Me.btnNumbad00 = New Cyvotor.Libs.JS_Button
        Me.btnNumbad0 = New Cyvotor.Libs.JS_Button
        Me.btnNumbad3 = New Cyvotor.Libs.JS_Button
        Me.btnNumbad2 = New Cyvotor.Libs.JS_Button
        Me.btnNumbad1 = New Cyvotor.Libs.JS_Button
        Me.btnNumbad6 = New Cyvotor.Libs.JS_Button
        Me.btnNumbad5 = New Cyvotor.Libs.JS_Button
        Me.btnNumbad4 = New Cyvotor.Libs.JS_Button
        Me.btnNumbad9 = New Cyvotor.Libs.JS_Button
        Me.btnNumbad8 = New Cyvotor.Libs.JS_Button
        Me.btnNumbad7 = New Cyvotor.Libs.JS_Button
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label
        Me.txtItemSeri = New Cyvotor.Libs.JS_TextBox
        Me.nudInvQty = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem
        Me.lblVIPRowID = New DevComponents.DotNetBar.LabelItem
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvList = New Cyvotor.Libs.JS_GridX
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem
        Me.lblMRowID = New DevComponents.DotNetBar.LabelItem
        Me.lblStampID = New DevComponents.DotNetBar.LabelItem
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.cldBirthday = New DevComponents.Editors.DateTimeAdv.DateTimeInput
        CType(Me.sptList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptList.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.JS_Panel2.SuspendLayout()
        CType(Me.nudBaseChangeAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudBasePayAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudBaseAmtDisc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudBaseAmtAftVAT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sptDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptDetail.SuspendLayout()
        Me.SuperTabControlPanel5.SuspendLayout()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel6.SuspendLayout()
        Me.JS_Panel5.SuspendLayout()
        CType(Me.nudInvValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_Panel4.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.sptBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptBarcode.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudInvQty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cldBirthday, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Location = New System.Drawing.Point(3, 696)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1344, 5)
        Me.Label1.TabIndex = 1
        '
        'sptList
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
        Me.sptList.ItemPadding.Left = 3
        Me.sptList.Location = New System.Drawing.Point(3, 3)
        Me.sptList.Name = "sptList"
        Me.sptList.ReorderTabsEnabled = True
        Me.sptList.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sptList.SelectedTabIndex = 1
        Me.sptList.Size = New System.Drawing.Size(1344, 693)
        Me.sptList.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.sptList.TabIndex = 0
        Me.sptList.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2, Me.lblMRowID, Me.lblStampID})
        Me.sptList.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.OfficeMobile2014
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.TableLayoutPanel1)
        Me.SuperTabControlPanel2.Controls.Add(Me.TableLayoutPanel2)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(1344, 670)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.JS_Panel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.sptDetail, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 186.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(989, 670)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'JS_Panel2
        '
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.cldBirthday)
        Me.JS_Panel2.Controls.Add(Me.JS_Label21)
        Me.JS_Panel2.Controls.Add(Me.lblRetailName)
        Me.JS_Panel2.Controls.Add(Me.JS_Label20)
        Me.JS_Panel2.Controls.Add(Me.cmbRetailID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label19)
        Me.JS_Panel2.Controls.Add(Me.txtVIPEmail)
        Me.JS_Panel2.Controls.Add(Me.txtVIPTypeName)
        Me.JS_Panel2.Controls.Add(Me.cmbVIPTypeID)
        Me.JS_Panel2.Controls.Add(Me.txtVIPAddress)
        Me.JS_Panel2.Controls.Add(Me.txtVIPMobile)
        Me.JS_Panel2.Controls.Add(Me.txtVIPName)
        Me.JS_Panel2.Controls.Add(Me.JS_Label18)
        Me.JS_Panel2.Controls.Add(Me.JS_Label17)
        Me.JS_Panel2.Controls.Add(Me.JS_Label14)
        Me.JS_Panel2.Controls.Add(Me.JS_Label9)
        Me.JS_Panel2.Controls.Add(Me.nudBaseChangeAmt)
        Me.JS_Panel2.Controls.Add(Me.nudBasePayAmt)
        Me.JS_Panel2.Controls.Add(Me.nudBaseAmtDisc)
        Me.JS_Panel2.Controls.Add(Me.nudBaseAmtAftVAT)
        Me.JS_Panel2.Controls.Add(Me.JS_Label5)
        Me.JS_Panel2.Controls.Add(Me.JS_Label4)
        Me.JS_Panel2.Controls.Add(Me.JS_Label3)
        Me.JS_Panel2.Controls.Add(Me.JS_Label1)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel2.Location = New System.Drawing.Point(3, 487)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(983, 180)
        Me.JS_Panel2.TabIndex = 0
        Me.JS_Panel2.Value = 0
        '
        'JS_Label21
        '
        Me.JS_Label21.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label21.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_Label21.ForeColor = System.Drawing.Color.Black
        Me.JS_Label21.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label21.GradientRightToLeft = False
        Me.JS_Label21.Location = New System.Drawing.Point(301, 138)
        Me.JS_Label21.Name = "JS_Label21"
        Me.JS_Label21.Size = New System.Drawing.Size(34, 29)
        Me.JS_Label21.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label21.TabIndex = 11
        Me.JS_Label21.Text = "SN:"
        Me.JS_Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label21.UseGradient = False
        '
        'lblRetailName
        '
        Me.lblRetailName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRetailName.BackColor = System.Drawing.Color.Transparent
        Me.lblRetailName.EndColor = System.Drawing.Color.SteelBlue
        Me.lblRetailName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.lblRetailName.ForeColor = System.Drawing.Color.Black
        Me.lblRetailName.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.lblRetailName.GradientRightToLeft = False
        Me.lblRetailName.Location = New System.Drawing.Point(833, 138)
        Me.lblRetailName.Name = "lblRetailName"
        Me.lblRetailName.Size = New System.Drawing.Size(137, 29)
        Me.lblRetailName.StartColor = System.Drawing.Color.SteelBlue
        Me.lblRetailName.TabIndex = 23
        Me.lblRetailName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRetailName.UseGradient = False
        '
        'JS_Label20
        '
        Me.JS_Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.JS_Label20.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label20.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_Label20.ForeColor = System.Drawing.Color.Black
        Me.JS_Label20.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label20.GradientRightToLeft = False
        Me.JS_Label20.Location = New System.Drawing.Point(597, 138)
        Me.JS_Label20.Name = "JS_Label20"
        Me.JS_Label20.Size = New System.Drawing.Size(173, 29)
        Me.JS_Label20.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label20.TabIndex = 21
        Me.JS_Label20.Text = "Phân loại Bill:"
        Me.JS_Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label20.UseGradient = False
        '
        'cmbRetailID
        '
        Me.cmbRetailID.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbRetailID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbRetailID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbRetailID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbRetailID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbRetailID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbRetailID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbRetailID.Border.Class = "TextBoxBorder"
        Me.cmbRetailID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbRetailID.Cached = Nothing
        Me.cmbRetailID.CacheID = Nothing
        Me.cmbRetailID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbRetailID.ColumnHeadersVisible = True
        Me.cmbRetailID.ColumnShow = CType(2, Byte)
        Me.cmbRetailID.FillterVisible = False
        Me.cmbRetailID.FocusHighlightEnabled = True
        Me.cmbRetailID.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.cmbRetailID.iAllow = CType(0, Byte)
        Me.cmbRetailID.iOption = CType(0, Byte)
        Me.cmbRetailID.IsASCII = True
        Me.cmbRetailID.IsEmbed = False
        Me.cmbRetailID.IsUseSP = False
        Me.cmbRetailID.Location = New System.Drawing.Point(770, 138)
        Me.cmbRetailID.LockedEdit = True
        Me.cmbRetailID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbRetailID.Name = "cmbRetailID"
        Me.cmbRetailID.PreventEnterBeep = True
        Me.cmbRetailID.RowHeadersVisible = True
        Me.cmbRetailID.SelectedIndex = -1
        Me.cmbRetailID.SelectedValue = ""
        Me.cmbRetailID.Size = New System.Drawing.Size(60, 29)
        Me.cmbRetailID.SQLSearchID = Nothing
        Me.cmbRetailID.SQLTableName = Nothing
        Me.cmbRetailID.SQLValueMember = Nothing
        Me.cmbRetailID.TabIndex = 22
        '
        'JS_Label19
        '
        Me.JS_Label19.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label19.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_Label19.ForeColor = System.Drawing.Color.Black
        Me.JS_Label19.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label19.GradientRightToLeft = False
        Me.JS_Label19.Location = New System.Drawing.Point(12, 138)
        Me.JS_Label19.Name = "JS_Label19"
        Me.JS_Label19.Size = New System.Drawing.Size(100, 29)
        Me.JS_Label19.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label19.TabIndex = 9
        Me.JS_Label19.Text = "Email:"
        Me.JS_Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label19.UseGradient = False
        '
        'txtVIPEmail
        '
        Me.txtVIPEmail.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtVIPEmail.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPEmail.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtVIPEmail.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPEmail.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPEmail.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPEmail.Border.Class = "TextBoxBorder"
        Me.txtVIPEmail.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVIPEmail.FocusHighlightEnabled = True
        Me.txtVIPEmail.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtVIPEmail.IsASCII = False
        Me.txtVIPEmail.Location = New System.Drawing.Point(116, 138)
        Me.txtVIPEmail.LockedEdit = True
        Me.txtVIPEmail.MaxLength = 100
        Me.txtVIPEmail.Name = "txtVIPEmail"
        Me.txtVIPEmail.PreventEnterBeep = True
        Me.txtVIPEmail.Size = New System.Drawing.Size(183, 29)
        Me.txtVIPEmail.TabIndex = 10
        '
        'txtVIPTypeName
        '
        Me.txtVIPTypeName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtVIPTypeName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPTypeName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtVIPTypeName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPTypeName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPTypeName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPTypeName.Border.Class = "TextBoxBorder"
        Me.txtVIPTypeName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVIPTypeName.Enabled = False
        Me.txtVIPTypeName.FocusHighlightEnabled = True
        Me.txtVIPTypeName.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtVIPTypeName.IsASCII = False
        Me.txtVIPTypeName.Location = New System.Drawing.Point(214, 106)
        Me.txtVIPTypeName.LockedEdit = False
        Me.txtVIPTypeName.MaxLength = 100
        Me.txtVIPTypeName.Name = "txtVIPTypeName"
        Me.txtVIPTypeName.PreventEnterBeep = True
        Me.txtVIPTypeName.Size = New System.Drawing.Size(252, 29)
        Me.txtVIPTypeName.TabIndex = 8
        '
        'cmbVIPTypeID
        '
        Me.cmbVIPTypeID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbVIPTypeID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVIPTypeID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbVIPTypeID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVIPTypeID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVIPTypeID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVIPTypeID.Border.Class = "TextBoxBorder"
        Me.cmbVIPTypeID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbVIPTypeID.Cached = Nothing
        Me.cmbVIPTypeID.CacheID = Nothing
        Me.cmbVIPTypeID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbVIPTypeID.ColumnHeadersVisible = True
        Me.cmbVIPTypeID.ColumnShow = CType(2, Byte)
        Me.cmbVIPTypeID.FillterVisible = False
        Me.cmbVIPTypeID.FocusHighlightEnabled = True
        Me.cmbVIPTypeID.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.cmbVIPTypeID.iAllow = CType(0, Byte)
        Me.cmbVIPTypeID.iOption = CType(0, Byte)
        Me.cmbVIPTypeID.IsASCII = True
        Me.cmbVIPTypeID.IsEmbed = False
        Me.cmbVIPTypeID.IsUseSP = False
        Me.cmbVIPTypeID.Location = New System.Drawing.Point(116, 106)
        Me.cmbVIPTypeID.LockedEdit = True
        Me.cmbVIPTypeID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbVIPTypeID.Name = "cmbVIPTypeID"
        Me.cmbVIPTypeID.PreventEnterBeep = True
        Me.cmbVIPTypeID.RowHeadersVisible = True
        Me.cmbVIPTypeID.SelectedIndex = -1
        Me.cmbVIPTypeID.SelectedValue = ""
        Me.cmbVIPTypeID.Size = New System.Drawing.Size(96, 29)
        Me.cmbVIPTypeID.SQLSearchID = Nothing
        Me.cmbVIPTypeID.SQLTableName = Nothing
        Me.cmbVIPTypeID.SQLValueMember = Nothing
        Me.cmbVIPTypeID.TabIndex = 7
        '
        'txtVIPAddress
        '
        Me.txtVIPAddress.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtVIPAddress.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPAddress.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtVIPAddress.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPAddress.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPAddress.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPAddress.Border.Class = "TextBoxBorder"
        Me.txtVIPAddress.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVIPAddress.FocusHighlightEnabled = True
        Me.txtVIPAddress.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtVIPAddress.IsASCII = False
        Me.txtVIPAddress.Location = New System.Drawing.Point(116, 74)
        Me.txtVIPAddress.LockedEdit = True
        Me.txtVIPAddress.MaxLength = 100
        Me.txtVIPAddress.Name = "txtVIPAddress"
        Me.txtVIPAddress.PreventEnterBeep = True
        Me.txtVIPAddress.Size = New System.Drawing.Size(350, 29)
        Me.txtVIPAddress.TabIndex = 5
        '
        'txtVIPMobile
        '
        Me.txtVIPMobile.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtVIPMobile.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPMobile.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtVIPMobile.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPMobile.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPMobile.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPMobile.Border.Class = "TextBoxBorder"
        Me.txtVIPMobile.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVIPMobile.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVIPMobile.FocusHighlightEnabled = True
        Me.txtVIPMobile.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtVIPMobile.IsASCII = True
        Me.txtVIPMobile.Location = New System.Drawing.Point(116, 10)
        Me.txtVIPMobile.LockedEdit = True
        Me.txtVIPMobile.MaxLength = 25
        Me.txtVIPMobile.Name = "txtVIPMobile"
        Me.txtVIPMobile.PreventEnterBeep = True
        Me.txtVIPMobile.Size = New System.Drawing.Size(350, 29)
        Me.txtVIPMobile.TabIndex = 1
        '
        'txtVIPName
        '
        Me.txtVIPName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtVIPName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtVIPName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPName.Border.Class = "TextBoxBorder"
        Me.txtVIPName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVIPName.FocusHighlightEnabled = True
        Me.txtVIPName.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtVIPName.IsASCII = False
        Me.txtVIPName.Location = New System.Drawing.Point(116, 42)
        Me.txtVIPName.LockedEdit = True
        Me.txtVIPName.MaxLength = 100
        Me.txtVIPName.Name = "txtVIPName"
        Me.txtVIPName.PreventEnterBeep = True
        Me.txtVIPName.Size = New System.Drawing.Size(350, 29)
        Me.txtVIPName.TabIndex = 3
        '
        'JS_Label18
        '
        Me.JS_Label18.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label18.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_Label18.ForeColor = System.Drawing.Color.Black
        Me.JS_Label18.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label18.GradientRightToLeft = False
        Me.JS_Label18.Location = New System.Drawing.Point(12, 106)
        Me.JS_Label18.Name = "JS_Label18"
        Me.JS_Label18.Size = New System.Drawing.Size(100, 29)
        Me.JS_Label18.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label18.TabIndex = 6
        Me.JS_Label18.Text = "Loại thẻ:"
        Me.JS_Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label18.UseGradient = False
        '
        'JS_Label17
        '
        Me.JS_Label17.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label17.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_Label17.ForeColor = System.Drawing.Color.Black
        Me.JS_Label17.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label17.GradientRightToLeft = False
        Me.JS_Label17.Location = New System.Drawing.Point(12, 74)
        Me.JS_Label17.Name = "JS_Label17"
        Me.JS_Label17.Size = New System.Drawing.Size(100, 29)
        Me.JS_Label17.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label17.TabIndex = 4
        Me.JS_Label17.Text = "Địa chỉ:"
        Me.JS_Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label17.UseGradient = False
        '
        'JS_Label14
        '
        Me.JS_Label14.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label14.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_Label14.ForeColor = System.Drawing.Color.Black
        Me.JS_Label14.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label14.GradientRightToLeft = False
        Me.JS_Label14.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label14.Name = "JS_Label14"
        Me.JS_Label14.Size = New System.Drawing.Size(100, 29)
        Me.JS_Label14.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.TabIndex = 0
        Me.JS_Label14.Text = "Điện thoại:"
        Me.JS_Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label14.UseGradient = False
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label9.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_Label9.ForeColor = System.Drawing.Color.Black
        Me.JS_Label9.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label9.GradientRightToLeft = False
        Me.JS_Label9.Location = New System.Drawing.Point(12, 42)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(100, 29)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 2
        Me.JS_Label9.Text = "Khách hàng:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label9.UseGradient = False
        '
        'nudBaseChangeAmt
        '
        Me.nudBaseChangeAmt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudBaseChangeAmt.BackColor = System.Drawing.SystemColors.Control
        Me.nudBaseChangeAmt.BorderColor = System.Drawing.Color.Red
        Me.nudBaseChangeAmt.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudBaseChangeAmt.Enabled = False
        Me.nudBaseChangeAmt.FocusColor = System.Drawing.Color.Yellow
        Me.nudBaseChangeAmt.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.nudBaseChangeAmt.Location = New System.Drawing.Point(770, 106)
        Me.nudBaseChangeAmt.LockedEdit = False
        Me.nudBaseChangeAmt.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudBaseChangeAmt.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudBaseChangeAmt.Name = "nudBaseChangeAmt"
        Me.nudBaseChangeAmt.ReadOnly = True
        Me.nudBaseChangeAmt.Size = New System.Drawing.Size(200, 29)
        Me.nudBaseChangeAmt.TabIndex = 20
        Me.nudBaseChangeAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudBaseChangeAmt.ThousandsSeparator = True
        '
        'nudBasePayAmt
        '
        Me.nudBasePayAmt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudBasePayAmt.BackColor = System.Drawing.SystemColors.Control
        Me.nudBasePayAmt.BorderColor = System.Drawing.Color.Red
        Me.nudBasePayAmt.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudBasePayAmt.FocusColor = System.Drawing.Color.Yellow
        Me.nudBasePayAmt.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.nudBasePayAmt.Location = New System.Drawing.Point(770, 74)
        Me.nudBasePayAmt.LockedEdit = True
        Me.nudBasePayAmt.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudBasePayAmt.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudBasePayAmt.Name = "nudBasePayAmt"
        Me.nudBasePayAmt.Size = New System.Drawing.Size(200, 29)
        Me.nudBasePayAmt.TabIndex = 18
        Me.nudBasePayAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudBasePayAmt.ThousandsSeparator = True
        '
        'nudBaseAmtDisc
        '
        Me.nudBaseAmtDisc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudBaseAmtDisc.BackColor = System.Drawing.SystemColors.Control
        Me.nudBaseAmtDisc.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudBaseAmtDisc.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudBaseAmtDisc.Enabled = False
        Me.nudBaseAmtDisc.FocusColor = System.Drawing.Color.Yellow
        Me.nudBaseAmtDisc.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.nudBaseAmtDisc.Location = New System.Drawing.Point(770, 42)
        Me.nudBaseAmtDisc.LockedEdit = False
        Me.nudBaseAmtDisc.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudBaseAmtDisc.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudBaseAmtDisc.Name = "nudBaseAmtDisc"
        Me.nudBaseAmtDisc.ReadOnly = True
        Me.nudBaseAmtDisc.Size = New System.Drawing.Size(200, 29)
        Me.nudBaseAmtDisc.TabIndex = 16
        Me.nudBaseAmtDisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudBaseAmtDisc.ThousandsSeparator = True
        '
        'nudBaseAmtAftVAT
        '
        Me.nudBaseAmtAftVAT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudBaseAmtAftVAT.BackColor = System.Drawing.SystemColors.Control
        Me.nudBaseAmtAftVAT.BorderColor = System.Drawing.Color.Red
        Me.nudBaseAmtAftVAT.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudBaseAmtAftVAT.Enabled = False
        Me.nudBaseAmtAftVAT.FocusColor = System.Drawing.Color.Yellow
        Me.nudBaseAmtAftVAT.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.nudBaseAmtAftVAT.Location = New System.Drawing.Point(770, 10)
        Me.nudBaseAmtAftVAT.LockedEdit = False
        Me.nudBaseAmtAftVAT.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudBaseAmtAftVAT.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudBaseAmtAftVAT.Name = "nudBaseAmtAftVAT"
        Me.nudBaseAmtAftVAT.ReadOnly = True
        Me.nudBaseAmtAftVAT.Size = New System.Drawing.Size(200, 29)
        Me.nudBaseAmtAftVAT.TabIndex = 14
        Me.nudBaseAmtAftVAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudBaseAmtAftVAT.ThousandsSeparator = True
        '
        'JS_Label5
        '
        Me.JS_Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.JS_Label5.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_Label5.ForeColor = System.Drawing.Color.Black
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(597, 105)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(173, 30)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 19
        Me.JS_Label5.Text = "Tiền thừa:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'JS_Label4
        '
        Me.JS_Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.JS_Label4.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_Label4.ForeColor = System.Drawing.Color.Black
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(597, 73)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(173, 30)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 17
        Me.JS_Label4.Text = "Tiền khách trả:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'JS_Label3
        '
        Me.JS_Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.JS_Label3.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_Label3.ForeColor = System.Drawing.Color.Black
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(597, 10)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(173, 29)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 13
        Me.JS_Label3.Text = "Tổng tiền thanh toán:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'JS_Label1
        '
        Me.JS_Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.JS_Label1.BackColor = System.Drawing.Color.Transparent
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()

    End Sub

End Class
