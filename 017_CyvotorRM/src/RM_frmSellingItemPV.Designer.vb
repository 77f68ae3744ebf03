<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RM_frmSellingItemPV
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RM_frmSellingItemPV))
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.txtPayer = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label()
        Me.txtCashAcctName = New Cyvotor.Libs.JS_TextBox()
        Me.cmbCashAcctID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.nudOrglAmt = New Cyvotor.Libs.JS_NumericUpDown()
        Me.nudDebtOrglAmt = New Cyvotor.Libs.JS_NumericUpDown()
        Me.nudOrglAftVATAmt = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.txtMemoEG = New Cyvotor.Libs.JS_TextBox()
        Me.txtMemoVN = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.txtDocumentID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.txtPRTypeName = New Cyvotor.Libs.JS_TextBox()
        Me.cmbPRTypeID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label47 = New Cyvotor.Libs.JS_Label()
        Me.txtObjectName = New Cyvotor.Libs.JS_TextBox()
        Me.txtObjectID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.cldDocumentDate = New Cyvotor.Libs.JS_Date()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.txtSIID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudOrglAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDebtOrglAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudOrglAftVATAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.txtPayer)
        Me.JS_Panel1.Controls.Add(Me.JS_Label11)
        Me.JS_Panel1.Controls.Add(Me.txtCashAcctName)
        Me.JS_Panel1.Controls.Add(Me.cmbCashAcctID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.nudOrglAmt)
        Me.JS_Panel1.Controls.Add(Me.nudDebtOrglAmt)
        Me.JS_Panel1.Controls.Add(Me.nudOrglAftVATAmt)
        Me.JS_Panel1.Controls.Add(Me.JS_Label10)
        Me.JS_Panel1.Controls.Add(Me.JS_Label9)
        Me.JS_Panel1.Controls.Add(Me.JS_Label8)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.txtMemoEG)
        Me.JS_Panel1.Controls.Add(Me.txtMemoVN)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.txtDocumentID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.txtPRTypeName)
        Me.JS_Panel1.Controls.Add(Me.cmbPRTypeID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label47)
        Me.JS_Panel1.Controls.Add(Me.txtObjectName)
        Me.JS_Panel1.Controls.Add(Me.txtObjectID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.cldDocumentDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.txtSIID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(5, 5)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(613, 325)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'txtPayer
        '
        Me.txtPayer.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtPayer.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtPayer.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtPayer.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtPayer.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtPayer.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtPayer.Border.Class = "TextBoxBorder"
        Me.txtPayer.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPayer.FocusHighlightEnabled = True
        Me.txtPayer.IsASCII = False
        Me.txtPayer.Location = New System.Drawing.Point(114, 100)
        Me.txtPayer.LockedEdit = True
        Me.txtPayer.Name = "txtPayer"
        Me.txtPayer.PreventEnterBeep = True
        Me.txtPayer.Size = New System.Drawing.Size(486, 20)
        Me.txtPayer.TabIndex = 16
        '
        'JS_Label11
        '
        Me.JS_Label11.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label11.GradientRightToLeft = False
        Me.JS_Label11.Location = New System.Drawing.Point(12, 100)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label11.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.TabIndex = 15
        Me.JS_Label11.Text = "Người nhận tiền:"
        Me.JS_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label11.UseGradient = False
        '
        'txtCashAcctName
        '
        Me.txtCashAcctName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtCashAcctName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtCashAcctName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtCashAcctName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtCashAcctName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtCashAcctName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtCashAcctName.Border.Class = "TextBoxBorder"
        Me.txtCashAcctName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCashAcctName.Enabled = False
        Me.txtCashAcctName.FocusHighlightEnabled = True
        Me.txtCashAcctName.IsASCII = False
        Me.txtCashAcctName.Location = New System.Drawing.Point(240, 56)
        Me.txtCashAcctName.LockedEdit = False
        Me.txtCashAcctName.Name = "txtCashAcctName"
        Me.txtCashAcctName.PreventEnterBeep = True
        Me.txtCashAcctName.Size = New System.Drawing.Size(360, 20)
        Me.txtCashAcctName.TabIndex = 11
        '
        'cmbCashAcctID
        '
        Me.cmbCashAcctID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbCashAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbCashAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbCashAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbCashAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbCashAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbCashAcctID.Border.Class = "TextBoxBorder"
        Me.cmbCashAcctID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbCashAcctID.Cached = Nothing
        Me.cmbCashAcctID.CacheID = Nothing
        Me.cmbCashAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbCashAcctID.ColumnHeadersVisible = True
        Me.cmbCashAcctID.ColumnShow = CType(2, Byte)
        Me.cmbCashAcctID.FillterVisible = False
        Me.cmbCashAcctID.FocusHighlightEnabled = True
        Me.cmbCashAcctID.iAllow = CType(0, Byte)
        Me.cmbCashAcctID.iOption = CType(0, Byte)
        Me.cmbCashAcctID.IsASCII = True
        Me.cmbCashAcctID.IsEmbed = False
        Me.cmbCashAcctID.IsUseSP = False
        Me.cmbCashAcctID.Location = New System.Drawing.Point(114, 56)
        Me.cmbCashAcctID.LockedEdit = True
        Me.cmbCashAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbCashAcctID.Name = "cmbCashAcctID"
        Me.cmbCashAcctID.PreventEnterBeep = True
        Me.cmbCashAcctID.RowHeadersVisible = True
        Me.cmbCashAcctID.SelectedIndex = -1
        Me.cmbCashAcctID.SelectedValue = ""
        Me.cmbCashAcctID.Size = New System.Drawing.Size(120, 20)
        Me.cmbCashAcctID.SQLSearchID = Nothing
        Me.cmbCashAcctID.SQLTableName = ""
        Me.cmbCashAcctID.SQLValueMember = Nothing
        Me.cmbCashAcctID.TabIndex = 10
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(12, 56)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 9
        Me.JS_Label2.Text = "Tài khoản tiền:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'nudOrglAmt
        '
        Me.nudOrglAmt.BorderColor = System.Drawing.Color.OrangeRed
        Me.nudOrglAmt.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudOrglAmt.FocusColor = System.Drawing.Color.Yellow
        Me.nudOrglAmt.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.nudOrglAmt.ForeColor = System.Drawing.Color.OrangeRed
        Me.nudOrglAmt.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nudOrglAmt.Location = New System.Drawing.Point(316, 273)
        Me.nudOrglAmt.LockedEdit = False
        Me.nudOrglAmt.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudOrglAmt.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudOrglAmt.Name = "nudOrglAmt"
        Me.nudOrglAmt.ReadOnly = True
        Me.nudOrglAmt.Size = New System.Drawing.Size(284, 39)
        Me.nudOrglAmt.TabIndex = 26
        Me.nudOrglAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudOrglAmt.ThousandsSeparator = True
        '
        'nudDebtOrglAmt
        '
        Me.nudDebtOrglAmt.BackColor = System.Drawing.Color.White
        Me.nudDebtOrglAmt.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudDebtOrglAmt.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudDebtOrglAmt.FocusColor = System.Drawing.Color.Yellow
        Me.nudDebtOrglAmt.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.nudDebtOrglAmt.ForeColor = System.Drawing.Color.Teal
        Me.nudDebtOrglAmt.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nudDebtOrglAmt.Location = New System.Drawing.Point(316, 230)
        Me.nudDebtOrglAmt.LockedEdit = False
        Me.nudDebtOrglAmt.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudDebtOrglAmt.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudDebtOrglAmt.Name = "nudDebtOrglAmt"
        Me.nudDebtOrglAmt.ReadOnly = True
        Me.nudDebtOrglAmt.Size = New System.Drawing.Size(284, 39)
        Me.nudDebtOrglAmt.TabIndex = 24
        Me.nudDebtOrglAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDebtOrglAmt.ThousandsSeparator = True
        '
        'nudOrglAftVATAmt
        '
        Me.nudOrglAftVATAmt.BackColor = System.Drawing.Color.White
        Me.nudOrglAftVATAmt.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudOrglAftVATAmt.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudOrglAftVATAmt.FocusColor = System.Drawing.Color.Yellow
        Me.nudOrglAftVATAmt.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.nudOrglAftVATAmt.ForeColor = System.Drawing.Color.Teal
        Me.nudOrglAftVATAmt.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nudOrglAftVATAmt.Location = New System.Drawing.Point(316, 187)
        Me.nudOrglAftVATAmt.LockedEdit = False
        Me.nudOrglAftVATAmt.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudOrglAftVATAmt.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudOrglAftVATAmt.Name = "nudOrglAftVATAmt"
        Me.nudOrglAftVATAmt.ReadOnly = True
        Me.nudOrglAftVATAmt.Size = New System.Drawing.Size(284, 39)
        Me.nudOrglAftVATAmt.TabIndex = 22
        Me.nudOrglAftVATAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudOrglAftVATAmt.ThousandsSeparator = True
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label10.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label10.GradientRightToLeft = False
        Me.JS_Label10.Location = New System.Drawing.Point(12, 175)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(588, 2)
        Me.JS_Label10.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.TabIndex = 20
        Me.JS_Label10.Text = "Khách hàng:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label9.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_Label9.ForeColor = System.Drawing.Color.OrangeRed
        Me.JS_Label9.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label9.GradientRightToLeft = False
        Me.JS_Label9.Location = New System.Drawing.Point(12, 272)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(297, 40)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 25
        Me.JS_Label9.Text = "Số tiền thanh toán:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label9.UseGradient = False
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_Label8.ForeColor = System.Drawing.Color.Teal
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(12, 229)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(297, 40)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 23
        Me.JS_Label8.Text = "Số tiền còn phải thu:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_Label7.ForeColor = System.Drawing.Color.Teal
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(12, 186)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(297, 40)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 21
        Me.JS_Label7.Text = "Số tiền bán hàng:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'txtMemoEG
        '
        Me.txtMemoEG.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtMemoEG.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtMemoEG.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMemoEG.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtMemoEG.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtMemoEG.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtMemoEG.Border.Class = "TextBoxBorder"
        Me.txtMemoEG.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMemoEG.FocusHighlightEnabled = True
        Me.txtMemoEG.IsASCII = False
        Me.txtMemoEG.Location = New System.Drawing.Point(114, 144)
        Me.txtMemoEG.LockedEdit = True
        Me.txtMemoEG.Name = "txtMemoEG"
        Me.txtMemoEG.PreventEnterBeep = True
        Me.txtMemoEG.Size = New System.Drawing.Size(486, 20)
        Me.txtMemoEG.TabIndex = 19
        '
        'txtMemoVN
        '
        Me.txtMemoVN.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtMemoVN.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtMemoVN.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMemoVN.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtMemoVN.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtMemoVN.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtMemoVN.Border.Class = "TextBoxBorder"
        Me.txtMemoVN.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMemoVN.FocusHighlightEnabled = True
        Me.txtMemoVN.IsASCII = False
        Me.txtMemoVN.Location = New System.Drawing.Point(114, 122)
        Me.txtMemoVN.LockedEdit = True
        Me.txtMemoVN.Name = "txtMemoVN"
        Me.txtMemoVN.PreventEnterBeep = True
        Me.txtMemoVN.Size = New System.Drawing.Size(486, 20)
        Me.txtMemoVN.TabIndex = 18
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(12, 122)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 17
        Me.JS_Label6.Text = "Nội dung chi:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'txtDocumentID
        '
        Me.txtDocumentID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtDocumentID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtDocumentID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDocumentID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtDocumentID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtDocumentID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtDocumentID.Border.Class = "TextBoxBorder"
        Me.txtDocumentID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDocumentID.Enabled = False
        Me.txtDocumentID.FocusHighlightEnabled = True
        Me.txtDocumentID.IsASCII = True
        Me.txtDocumentID.Location = New System.Drawing.Point(316, 12)
        Me.txtDocumentID.LockedEdit = False
        Me.txtDocumentID.MaxLength = 15
        Me.txtDocumentID.Name = "txtDocumentID"
        Me.txtDocumentID.PreventEnterBeep = True
        Me.txtDocumentID.Size = New System.Drawing.Size(120, 20)
        Me.txtDocumentID.TabIndex = 3
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(240, 12)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(74, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 2
        Me.JS_Label5.Text = "Số phiếu chi:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'txtPRTypeName
        '
        Me.txtPRTypeName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtPRTypeName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtPRTypeName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtPRTypeName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtPRTypeName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtPRTypeName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtPRTypeName.Border.Class = "TextBoxBorder"
        Me.txtPRTypeName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPRTypeName.Enabled = False
        Me.txtPRTypeName.FocusHighlightEnabled = True
        Me.txtPRTypeName.IsASCII = False
        Me.txtPRTypeName.Location = New System.Drawing.Point(240, 78)
        Me.txtPRTypeName.LockedEdit = False
        Me.txtPRTypeName.Name = "txtPRTypeName"
        Me.txtPRTypeName.PreventEnterBeep = True
        Me.txtPRTypeName.Size = New System.Drawing.Size(360, 20)
        Me.txtPRTypeName.TabIndex = 14
        '
        'cmbPRTypeID
        '
        Me.cmbPRTypeID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbPRTypeID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbPRTypeID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbPRTypeID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbPRTypeID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbPRTypeID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cmbPRTypeID.Border.Class = "TextBoxBorder"
        Me.cmbPRTypeID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbPRTypeID.Cached = Nothing
        Me.cmbPRTypeID.CacheID = Nothing
        Me.cmbPRTypeID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbPRTypeID.ColumnHeadersVisible = True
        Me.cmbPRTypeID.ColumnShow = CType(2, Byte)
        Me.cmbPRTypeID.FillterVisible = False
        Me.cmbPRTypeID.FocusHighlightEnabled = True
        Me.cmbPRTypeID.iAllow = CType(0, Byte)
        Me.cmbPRTypeID.iOption = CType(0, Byte)
        Me.cmbPRTypeID.IsASCII = True
        Me.cmbPRTypeID.IsEmbed = False
        Me.cmbPRTypeID.IsUseSP = False
        Me.cmbPRTypeID.Location = New System.Drawing.Point(114, 78)
        Me.cmbPRTypeID.LockedEdit = True
        Me.cmbPRTypeID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPRTypeID.Name = "cmbPRTypeID"
        Me.cmbPRTypeID.PreventEnterBeep = True
        Me.cmbPRTypeID.RowHeadersVisible = True
        Me.cmbPRTypeID.SelectedIndex = -1
        Me.cmbPRTypeID.SelectedValue = ""
        Me.cmbPRTypeID.Size = New System.Drawing.Size(120, 20)
        Me.cmbPRTypeID.SQLSearchID = Nothing
        Me.cmbPRTypeID.SQLTableName = ""
        Me.cmbPRTypeID.SQLValueMember = Nothing
        Me.cmbPRTypeID.TabIndex = 13
        '
        'JS_Label47
        '
        Me.JS_Label47.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label47.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label47.ForeColor = System.Drawing.Color.White
        Me.JS_Label47.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label47.GradientRightToLeft = False
        Me.JS_Label47.Location = New System.Drawing.Point(12, 78)
        Me.JS_Label47.Name = "JS_Label47"
        Me.JS_Label47.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label47.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label47.TabIndex = 12
        Me.JS_Label47.Text = "Lý do chi:"
        Me.JS_Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label47.UseGradient = False
        '
        'txtObjectName
        '
        Me.txtObjectName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtObjectName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtObjectName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtObjectName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtObjectName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtObjectName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtObjectName.Border.Class = "TextBoxBorder"
        Me.txtObjectName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtObjectName.Enabled = False
        Me.txtObjectName.FocusHighlightEnabled = True
        Me.txtObjectName.IsASCII = True
        Me.txtObjectName.Location = New System.Drawing.Point(240, 34)
        Me.txtObjectName.LockedEdit = False
        Me.txtObjectName.MaxLength = 15
        Me.txtObjectName.Name = "txtObjectName"
        Me.txtObjectName.PreventEnterBeep = True
        Me.txtObjectName.Size = New System.Drawing.Size(360, 20)
        Me.txtObjectName.TabIndex = 8
        '
        'txtObjectID
        '
        Me.txtObjectID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtObjectID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtObjectID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtObjectID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtObjectID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtObjectID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtObjectID.Border.Class = "TextBoxBorder"
        Me.txtObjectID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtObjectID.Enabled = False
        Me.txtObjectID.FocusHighlightEnabled = True
        Me.txtObjectID.IsASCII = True
        Me.txtObjectID.Location = New System.Drawing.Point(114, 34)
        Me.txtObjectID.LockedEdit = False
        Me.txtObjectID.MaxLength = 15
        Me.txtObjectID.Name = "txtObjectID"
        Me.txtObjectID.PreventEnterBeep = True
        Me.txtObjectID.Size = New System.Drawing.Size(120, 20)
        Me.txtObjectID.TabIndex = 7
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
        Me.JS_Label4.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 6
        Me.JS_Label4.Text = "Khách hàng:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'cldDocumentDate
        '
        '
        '
        '
        Me.cldDocumentDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cldDocumentDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDocumentDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cldDocumentDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cldDocumentDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.cldDocumentDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDocumentDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldDocumentDate.Enabled = False
        Me.cldDocumentDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldDocumentDate.FocusHighlightEnabled = True
        Me.cldDocumentDate.Format = "Short"
        Me.cldDocumentDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldDocumentDate.Location = New System.Drawing.Point(520, 12)
        Me.cldDocumentDate.LockedEdit = False
        Me.cldDocumentDate.Mask = "00/00/0000"
        Me.cldDocumentDate.Name = "cldDocumentDate"
        Me.cldDocumentDate.Size = New System.Drawing.Size(80, 20)
        Me.cldDocumentDate.TabIndex = 5
        Me.cldDocumentDate.Text = "18072013"
        Me.cldDocumentDate.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(443, 12)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(74, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 4
        Me.JS_Label3.Text = "Ngày chi tiền:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'txtSIID
        '
        Me.txtSIID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtSIID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtSIID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtSIID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtSIID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtSIID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Default]
        Me.txtSIID.Border.Class = "TextBoxBorder"
        Me.txtSIID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSIID.Enabled = False
        Me.txtSIID.FocusHighlightEnabled = True
        Me.txtSIID.IsASCII = True
        Me.txtSIID.Location = New System.Drawing.Point(114, 12)
        Me.txtSIID.LockedEdit = False
        Me.txtSIID.MaxLength = 15
        Me.txtSIID.Name = "txtSIID"
        Me.txtSIID.PreventEnterBeep = True
        Me.txtSIID.Size = New System.Drawing.Size(120, 20)
        Me.txtSIID.TabIndex = 1
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(12, 12)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Phiếu bán hàng:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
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
        Me.JS_ActionBar1.Location = New System.Drawing.Point(5, 341)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = False
        Me.JS_ActionBar1.Size = New System.Drawing.Size(613, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 1
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'RM_frmSellingItemPV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(623, 372)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Controls.Add(Me.JS_Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RM_frmSellingItemPV"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "Chi trả tiền (Khách trả hàng)"
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.nudOrglAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDebtOrglAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudOrglAftVATAmt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Libs.JS_Panel
    Friend WithEvents JS_ActionBar1 As Libs.JS_ActionBar
    Friend WithEvents JS_Label1 As Libs.JS_Label
    Friend WithEvents cldDocumentDate As Libs.JS_Date
    Friend WithEvents JS_Label3 As Libs.JS_Label
    Friend WithEvents txtSIID As Libs.JS_TextBox
    Friend WithEvents txtObjectName As Libs.JS_TextBox
    Friend WithEvents txtObjectID As Libs.JS_TextBox
    Friend WithEvents JS_Label4 As Libs.JS_Label
    Friend WithEvents txtMemoEG As Libs.JS_TextBox
    Friend WithEvents txtMemoVN As Libs.JS_TextBox
    Friend WithEvents JS_Label6 As Libs.JS_Label
    Friend WithEvents txtDocumentID As Libs.JS_TextBox
    Friend WithEvents JS_Label5 As Libs.JS_Label
    Friend WithEvents txtPRTypeName As Libs.JS_TextBox
    Friend WithEvents cmbPRTypeID As Libs.JS_ComboEx
    Friend WithEvents JS_Label47 As Libs.JS_Label
    Friend WithEvents JS_Label8 As Libs.JS_Label
    Friend WithEvents JS_Label7 As Libs.JS_Label
    Friend WithEvents JS_Label9 As Libs.JS_Label
    Friend WithEvents JS_Label10 As Libs.JS_Label
    Friend WithEvents nudOrglAmt As Libs.JS_NumericUpDown
    Friend WithEvents nudDebtOrglAmt As Libs.JS_NumericUpDown
    Friend WithEvents nudOrglAftVATAmt As Libs.JS_NumericUpDown
    Friend WithEvents txtCashAcctName As Libs.JS_TextBox
    Friend WithEvents cmbCashAcctID As Libs.JS_ComboEx
    Friend WithEvents JS_Label2 As Libs.JS_Label
    Friend WithEvents txtPayer As Libs.JS_TextBox
    Friend WithEvents JS_Label11 As Libs.JS_Label
End Class
