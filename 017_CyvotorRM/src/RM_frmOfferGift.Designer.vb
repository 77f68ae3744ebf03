<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RM_frmOfferGift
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RM_frmOfferGift))
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.txtItemName = New Cyvotor.Libs.JS_TextBox()
        Me.btnCancel = New Cyvotor.Libs.JS_Button()
        Me.btnOK = New Cyvotor.Libs.JS_Button()
        Me.cmbItemID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.lblMRowID = New System.Windows.Forms.Label()
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.cldDate2 = New Cyvotor.Libs.JS_Date()
        Me.cldDate1 = New Cyvotor.Libs.JS_Date()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.txtMemoVN = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvList = New Cyvotor.Libs.JS_GridX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ExpandableSplitter1 = New DevComponents.DotNetBar.ExpandableSplitter()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.dgvDetail = New Cyvotor.Libs.JS_GridX()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.txtItemName)
        Me.JS_Panel1.Controls.Add(Me.btnCancel)
        Me.JS_Panel1.Controls.Add(Me.btnOK)
        Me.JS_Panel1.Controls.Add(Me.cmbItemID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.lblMRowID)
        Me.JS_Panel1.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Controls.Add(Me.cldDate2)
        Me.JS_Panel1.Controls.Add(Me.cldDate1)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.txtMemoVN)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(3, 3)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(1005, 66)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'txtItemName
        '
        Me.txtItemName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtItemName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.txtItemName.Location = New System.Drawing.Point(548, 34)
        Me.txtItemName.LockedEdit = False
        Me.txtItemName.MaxLength = 250
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.PreventEnterBeep = True
        Me.txtItemName.Size = New System.Drawing.Size(305, 20)
        Me.txtItemName.TabIndex = 21
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnCancel.Location = New System.Drawing.Point(928, 33)
        Me.btnCancel.LockedEdit = False
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(63, 20)
        Me.btnCancel.Style = CType(6, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnCancel.Symbol = ChrW(&HF015)
        Me.btnCancel.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCancel.SymbolSize = 14.0!
        Me.btnCancel.TabIndex = 20
        Me.btnCancel.Tag2 = Nothing
        Me.btnCancel.Text = "Đóng"
        '
        'btnOK
        '
        Me.btnOK.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnOK.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnOK.Location = New System.Drawing.Point(859, 33)
        Me.btnOK.LockedEdit = False
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(63, 20)
        Me.btnOK.Style = CType(6, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnOK.Symbol = ChrW(&HF00C)
        Me.btnOK.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnOK.SymbolSize = 14.0!
        Me.btnOK.TabIndex = 19
        Me.btnOK.Tag2 = Nothing
        Me.btnOK.Text = "Chọn"
        '
        'cmbItemID
        '
        Me.cmbItemID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbItemID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbItemID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbItemID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbItemID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbItemID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbItemID.Border.Class = "TextBoxBorder"
        Me.cmbItemID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbItemID.Cached = Nothing
        Me.cmbItemID.CacheID = Nothing
        Me.cmbItemID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbItemID.ColumnHeadersVisible = True
        Me.cmbItemID.ColumnShow = CType(2, Byte)
        Me.cmbItemID.FillterVisible = False
        Me.cmbItemID.FocusHighlightEnabled = True
        Me.cmbItemID.iAllow = CType(0, Byte)
        Me.cmbItemID.iOption = CType(0, Byte)
        Me.cmbItemID.IsASCII = True
        Me.cmbItemID.IsEmbed = False
        Me.cmbItemID.IsUseSP = False
        Me.cmbItemID.Location = New System.Drawing.Point(548, 12)
        Me.cmbItemID.LockedEdit = False
        Me.cmbItemID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbItemID.Name = "cmbItemID"
        Me.cmbItemID.PreventEnterBeep = True
        Me.cmbItemID.RowHeadersVisible = True
        Me.cmbItemID.SelectedIndex = -1
        Me.cmbItemID.SelectedValue = ""
        Me.cmbItemID.Size = New System.Drawing.Size(120, 20)
        Me.cmbItemID.SQLSearchID = Nothing
        Me.cmbItemID.SQLTableName = Nothing
        Me.cmbItemID.SQLValueMember = Nothing
        Me.cmbItemID.TabIndex = 18
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(465, 12)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 17
        Me.JS_Label5.Text = "Mặt hàng tặng:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'lblMRowID
        '
        Me.lblMRowID.AutoSize = True
        Me.lblMRowID.BackColor = System.Drawing.Color.Transparent
        Me.lblMRowID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblMRowID.Location = New System.Drawing.Point(459, 14)
        Me.lblMRowID.Name = "lblMRowID"
        Me.lblMRowID.Size = New System.Drawing.Size(0, 14)
        Me.lblMRowID.TabIndex = 16
        '
        'cmbBranchID
        '
        Me.cmbBranchID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbBranchID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbBranchID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.Class = "TextBoxBorder"
        Me.cmbBranchID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbBranchID.Cached = Nothing
        Me.cmbBranchID.CacheID = Nothing
        Me.cmbBranchID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbBranchID.ColumnHeadersVisible = True
        Me.cmbBranchID.ColumnShow = CType(2, Byte)
        Me.cmbBranchID.Enabled = False
        Me.cmbBranchID.FillterVisible = False
        Me.cmbBranchID.FocusHighlightEnabled = True
        Me.cmbBranchID.iAllow = CType(0, Byte)
        Me.cmbBranchID.iOption = CType(0, Byte)
        Me.cmbBranchID.IsASCII = True
        Me.cmbBranchID.IsEmbed = False
        Me.cmbBranchID.IsUseSP = False
        Me.cmbBranchID.Location = New System.Drawing.Point(369, 12)
        Me.cmbBranchID.LockedEdit = False
        Me.cmbBranchID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbBranchID.Name = "cmbBranchID"
        Me.cmbBranchID.PreventEnterBeep = True
        Me.cmbBranchID.RowHeadersVisible = True
        Me.cmbBranchID.SelectedIndex = -1
        Me.cmbBranchID.SelectedValue = ""
        Me.cmbBranchID.Size = New System.Drawing.Size(80, 20)
        Me.cmbBranchID.SQLSearchID = Nothing
        Me.cmbBranchID.SQLTableName = Nothing
        Me.cmbBranchID.SQLValueMember = Nothing
        Me.cmbBranchID.TabIndex = 13
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(304, 12)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(62, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 12
        Me.JS_Label2.Text = "Chi nhánh:"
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
        Me.JS_Label1.Location = New System.Drawing.Point(159, 12)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(57, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 10
        Me.JS_Label1.Text = "Đến ngày:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'cldDate2
        '
        '
        '
        '
        Me.cldDate2.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate2.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDate2.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate2.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate2.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate2.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDate2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldDate2.Enabled = False
        Me.cldDate2.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldDate2.FocusHighlightEnabled = True
        Me.cldDate2.Format = "dd/MM/yyyy"
        Me.cldDate2.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldDate2.Location = New System.Drawing.Point(218, 13)
        Me.cldDate2.LockedEdit = False
        Me.cldDate2.Mask = "00/00/0000"
        Me.cldDate2.Name = "cldDate2"
        Me.cldDate2.Size = New System.Drawing.Size(80, 19)
        Me.cldDate2.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.cldDate2.TabIndex = 11
        Me.cldDate2.Text = "01102015"
        Me.cldDate2.Value = New Date(2015, 10, 1, 0, 0, 0, 0)
        '
        'cldDate1
        '
        '
        '
        '
        Me.cldDate1.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate1.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDate1.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate1.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate1.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDate1.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDate1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldDate1.Enabled = False
        Me.cldDate1.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldDate1.FocusHighlightEnabled = True
        Me.cldDate1.Format = "dd/MM/yyyy"
        Me.cldDate1.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldDate1.Location = New System.Drawing.Point(73, 13)
        Me.cldDate1.LockedEdit = False
        Me.cldDate1.Mask = "00/00/0000"
        Me.cldDate1.Name = "cldDate1"
        Me.cldDate1.Size = New System.Drawing.Size(80, 19)
        Me.cldDate1.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.cldDate1.TabIndex = 9
        Me.cldDate1.Text = "01102015"
        Me.cldDate1.Value = New Date(2015, 10, 1, 0, 0, 0, 0)
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(14, 12)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(57, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 8
        Me.JS_Label4.Text = "Từ ngày:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'txtMemoVN
        '
        Me.txtMemoVN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMemoVN.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtMemoVN.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMemoVN.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.Class = "TextBoxBorder"
        Me.txtMemoVN.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMemoVN.Enabled = False
        Me.txtMemoVN.FocusHighlightEnabled = True
        Me.txtMemoVN.IsASCII = False
        Me.txtMemoVN.Location = New System.Drawing.Point(73, 34)
        Me.txtMemoVN.LockedEdit = False
        Me.txtMemoVN.MaxLength = 250
        Me.txtMemoVN.Name = "txtMemoVN"
        Me.txtMemoVN.PreventEnterBeep = True
        Me.txtMemoVN.Size = New System.Drawing.Size(376, 20)
        Me.txtMemoVN.TabIndex = 15
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(14, 34)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(57, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 14
        Me.JS_Label3.Text = "Nội dung:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(3, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1005, 5)
        Me.Label1.TabIndex = 1
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.Linen
        Me.dgvList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Me.dgvList.AutoColumnsName = True
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.dgvList.ControlAutoShow = True
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle23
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
        Me.dgvList.Location = New System.Drawing.Point(34, 50)
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = False
        Me.dgvList.Size = New System.Drawing.Size(240, 150)
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvList.SQLException = ""
        Me.dgvList.SQLNoRow = ""
        Me.dgvList.SQLOrder = ""
        Me.dgvList.SQLResult = ""
        Me.dgvList.SQLSelect = ""
        Me.dgvList.SQLWhere = ""
        Me.dgvList.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvList)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(3, 74)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(514, 514)
        Me.Panel1.TabIndex = 3
        '
        'ExpandableSplitter1
        '
        Me.ExpandableSplitter1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ExpandableSplitter1.BackColor2 = System.Drawing.Color.Empty
        Me.ExpandableSplitter1.BackColor2SchemePart = CType(62, DevComponents.DotNetBar.eColorSchemePart)
        Me.ExpandableSplitter1.BackColorSchemePart = CType(62, DevComponents.DotNetBar.eColorSchemePart)
        Me.ExpandableSplitter1.ExpandableControl = Me.Panel1
        Me.ExpandableSplitter1.ExpandFillColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(75, Byte), Integer))
        Me.ExpandableSplitter1.ExpandFillColorSchemePart = CType(34, DevComponents.DotNetBar.eColorSchemePart)
        Me.ExpandableSplitter1.ExpandLineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ExpandableSplitter1.ExpandLineColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.ExpandableSplitter1.GripDarkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ExpandableSplitter1.GripDarkColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.ExpandableSplitter1.GripLightColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.ExpandableSplitter1.GripLightColorSchemePart = CType(41, DevComponents.DotNetBar.eColorSchemePart)
        Me.ExpandableSplitter1.HotBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.ExpandableSplitter1.HotBackColor2 = System.Drawing.Color.Empty
        Me.ExpandableSplitter1.HotBackColor2SchemePart = CType(62, DevComponents.DotNetBar.eColorSchemePart)
        Me.ExpandableSplitter1.HotBackColorSchemePart = CType(18, DevComponents.DotNetBar.eColorSchemePart)
        Me.ExpandableSplitter1.HotExpandFillColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(75, Byte), Integer))
        Me.ExpandableSplitter1.HotExpandFillColorSchemePart = CType(34, DevComponents.DotNetBar.eColorSchemePart)
        Me.ExpandableSplitter1.HotExpandLineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ExpandableSplitter1.HotExpandLineColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.ExpandableSplitter1.HotGripDarkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ExpandableSplitter1.HotGripDarkColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.ExpandableSplitter1.HotGripLightColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.ExpandableSplitter1.HotGripLightColorSchemePart = CType(41, DevComponents.DotNetBar.eColorSchemePart)
        Me.ExpandableSplitter1.Location = New System.Drawing.Point(517, 74)
        Me.ExpandableSplitter1.Name = "ExpandableSplitter1"
        Me.ExpandableSplitter1.Size = New System.Drawing.Size(6, 514)
        Me.ExpandableSplitter1.Style = CType(1, DevComponents.DotNetBar.eSplitterStyle)
        Me.ExpandableSplitter1.TabIndex = 4
        Me.ExpandableSplitter1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.dgvDetail)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(523, 74)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(485, 514)
        Me.Panel2.TabIndex = 5
        '
        'dgvDetail
        '
        Me.dgvDetail.AllowUserToAddRows = False
        Me.dgvDetail.AllowUserToDeleteRows = False
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.Linen
        Me.dgvDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle24
        Me.dgvDetail.AutoColumnsName = True
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.dgvDetail.ControlAutoShow = True
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDetail.DefaultCellStyle = DataGridViewCellStyle26
        Me.dgvDetail.EnabledTop = True
        Me.dgvDetail.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvDetail.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvDetail.IsFindAuto = True
        Me.dgvDetail.IsHideZero = False
        Me.dgvDetail.IsMenu = True
        Me.dgvDetail.IsSearchBarEnable = True
        Me.dgvDetail.IsShow = False
        Me.dgvDetail.IsUseAdvMenu = False
        Me.dgvDetail.IsUsedID = True
        Me.dgvDetail.IsUseSearchBar = True
        Me.dgvDetail.IsUseSummaryBar = True
        Me.dgvDetail.Location = New System.Drawing.Point(34, 50)
        Me.dgvDetail.LockedEdit = False
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.ShowRowNumber = False
        Me.dgvDetail.Size = New System.Drawing.Size(240, 150)
        Me.dgvDetail.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvDetail.SQLException = ""
        Me.dgvDetail.SQLNoRow = ""
        Me.dgvDetail.SQLOrder = ""
        Me.dgvDetail.SQLResult = ""
        Me.dgvDetail.SQLSelect = ""
        Me.dgvDetail.SQLWhere = ""
        Me.dgvDetail.TabIndex = 2
        '
        'RM_frmOfferGift
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1011, 591)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ExpandableSplitter1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RM_frmOfferGift"
        Me.Text = "Chọn quà tặng"
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgvList As Cyvotor.Libs.JS_GridX
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ExpandableSplitter1 As DevComponents.DotNetBar.ExpandableSplitter
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents dgvDetail As Cyvotor.Libs.JS_GridX
    Friend WithEvents cmbBranchID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldDate2 As Cyvotor.Libs.JS_Date
    Friend WithEvents cldDate1 As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtMemoVN As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents lblMRowID As System.Windows.Forms.Label
    Friend WithEvents cmbItemID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnOK As Cyvotor.Libs.JS_Button
    Friend WithEvents btnCancel As Cyvotor.Libs.JS_Button
    Friend WithEvents txtItemName As Cyvotor.Libs.JS_TextBox
End Class
