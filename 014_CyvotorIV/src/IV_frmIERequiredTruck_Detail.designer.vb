<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IV_frmIERequiredTruck_Detail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IV_frmIERequiredTruck_Detail))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.btnHome = New Cyvotor.Libs.JS_Button()
        Me.btnSum = New Cyvotor.Libs.JS_Button()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx()
        Me.cmbIVTransID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label()
        Me.cmbRQTransID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.cldExpectDate = New Cyvotor.Libs.JS_Date()
        Me.cldDocumentDate = New Cyvotor.Libs.JS_Date()
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.txtDocumentID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvDetail = New Cyvotor.Libs.JS_GridX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.btnHome)
        Me.JS_Panel1.Controls.Add(Me.btnSum)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel1.Controls.Add(Me.cmbIVTransID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label8)
        Me.JS_Panel1.Controls.Add(Me.cmbRQTransID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.cldExpectDate)
        Me.JS_Panel1.Controls.Add(Me.cldDocumentDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label9)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtDocumentID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(3, 3)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(1178, 88)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'btnHome
        '
        Me.btnHome.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnHome.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnHome.Location = New System.Drawing.Point(446, 56)
        Me.btnHome.LockedEdit = False
        Me.btnHome.Name = "btnHome"
        Me.btnHome.Size = New System.Drawing.Size(112, 20)
        Me.btnHome.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnHome.Symbol = ChrW(&HF015)
        Me.btnHome.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnHome.SymbolSize = 12.0!
        Me.btnHome.TabIndex = 13
        Me.btnHome.Tag2 = Nothing
        Me.btnHome.Text = "Đóng"
        '
        'btnSum
        '
        Me.btnSum.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSum.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnSum.Location = New System.Drawing.Point(446, 34)
        Me.btnSum.LockedEdit = False
        Me.btnSum.Name = "btnSum"
        Me.btnSum.Size = New System.Drawing.Size(112, 20)
        Me.btnSum.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSum.Symbol = ChrW(&HF00C)
        Me.btnSum.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnSum.SymbolSize = 12.0!
        Me.btnSum.TabIndex = 12
        Me.btnSum.Tag2 = Nothing
        Me.btnSum.Text = "Xem Tổng cộng"
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(251, 12)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 2
        Me.JS_Label6.Text = "Chi nhánh:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'cmbBranchID
        '
        Me.cmbBranchID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbBranchID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.cmbBranchID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbBranchID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.cmbBranchID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.cmbBranchID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Single]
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
        Me.cmbBranchID.Location = New System.Drawing.Point(337, 12)
        Me.cmbBranchID.LockedEdit = True
        Me.cmbBranchID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbBranchID.Name = "cmbBranchID"
        Me.cmbBranchID.PreventEnterBeep = True
        Me.cmbBranchID.RowHeadersVisible = True
        Me.cmbBranchID.SelectedIndex = -1
        Me.cmbBranchID.SelectedValue = ""
        Me.cmbBranchID.Size = New System.Drawing.Size(86, 20)
        Me.cmbBranchID.SQLSearchID = Nothing
        Me.cmbBranchID.SQLTableName = Nothing
        Me.cmbBranchID.SQLValueMember = Nothing
        Me.cmbBranchID.TabIndex = 3
        '
        'cmbIVTransID
        '
        Me.cmbIVTransID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbIVTransID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.cmbIVTransID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbIVTransID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.cmbIVTransID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.cmbIVTransID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.cmbIVTransID.Border.Class = "TextBoxBorder"
        Me.cmbIVTransID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbIVTransID.Cached = Nothing
        Me.cmbIVTransID.CacheID = Nothing
        Me.cmbIVTransID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbIVTransID.ColumnHeadersVisible = True
        Me.cmbIVTransID.ColumnShow = CType(2, Byte)
        Me.cmbIVTransID.Enabled = False
        Me.cmbIVTransID.FillterVisible = False
        Me.cmbIVTransID.FocusHighlightEnabled = True
        Me.cmbIVTransID.iAllow = CType(0, Byte)
        Me.cmbIVTransID.iOption = CType(0, Byte)
        Me.cmbIVTransID.IsASCII = True
        Me.cmbIVTransID.IsEmbed = False
        Me.cmbIVTransID.IsUseSP = False
        Me.cmbIVTransID.Location = New System.Drawing.Point(193, 56)
        Me.cmbIVTransID.LockedEdit = True
        Me.cmbIVTransID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbIVTransID.Name = "cmbIVTransID"
        Me.cmbIVTransID.PreventEnterBeep = True
        Me.cmbIVTransID.RowHeadersVisible = True
        Me.cmbIVTransID.SelectedIndex = -1
        Me.cmbIVTransID.SelectedValue = ""
        Me.cmbIVTransID.Size = New System.Drawing.Size(50, 20)
        Me.cmbIVTransID.SQLSearchID = Nothing
        Me.cmbIVTransID.SQLTableName = Nothing
        Me.cmbIVTransID.SQLValueMember = Nothing
        Me.cmbIVTransID.TabIndex = 9
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label8.GradientRightToLeft = False
        Me.JS_Label8.Location = New System.Drawing.Point(14, 56)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(176, 20)
        Me.JS_Label8.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.TabIndex = 8
        Me.JS_Label8.Text = "Yêu cầu nhập/xuất đến nghiệp vụ:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        '
        'cmbRQTransID
        '
        Me.cmbRQTransID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbRQTransID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.cmbRQTransID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbRQTransID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.cmbRQTransID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.cmbRQTransID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.cmbRQTransID.Border.Class = "TextBoxBorder"
        Me.cmbRQTransID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbRQTransID.Cached = Nothing
        Me.cmbRQTransID.CacheID = Nothing
        Me.cmbRQTransID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbRQTransID.ColumnHeadersVisible = True
        Me.cmbRQTransID.ColumnShow = CType(2, Byte)
        Me.cmbRQTransID.Enabled = False
        Me.cmbRQTransID.FillterVisible = False
        Me.cmbRQTransID.FocusHighlightEnabled = True
        Me.cmbRQTransID.iAllow = CType(0, Byte)
        Me.cmbRQTransID.iOption = CType(0, Byte)
        Me.cmbRQTransID.IsASCII = True
        Me.cmbRQTransID.IsEmbed = False
        Me.cmbRQTransID.IsUseSP = False
        Me.cmbRQTransID.Location = New System.Drawing.Point(193, 34)
        Me.cmbRQTransID.LockedEdit = True
        Me.cmbRQTransID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbRQTransID.Name = "cmbRQTransID"
        Me.cmbRQTransID.PreventEnterBeep = True
        Me.cmbRQTransID.RowHeadersVisible = True
        Me.cmbRQTransID.SelectedIndex = -1
        Me.cmbRQTransID.SelectedValue = ""
        Me.cmbRQTransID.Size = New System.Drawing.Size(50, 20)
        Me.cmbRQTransID.SQLSearchID = Nothing
        Me.cmbRQTransID.SQLTableName = Nothing
        Me.cmbRQTransID.SQLValueMember = Nothing
        Me.cmbRQTransID.TabIndex = 5
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(14, 34)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(176, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 4
        Me.JS_Label7.Text = "Yêu cầu nhập/xuất từ nghiệp vụ:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'cldExpectDate
        '
        '
        '
        '
        Me.cldExpectDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.cldExpectDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldExpectDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.cldExpectDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.cldExpectDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.cldExpectDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldExpectDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldExpectDate.Enabled = False
        Me.cldExpectDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldExpectDate.FocusHighlightEnabled = True
        Me.cldExpectDate.Format = "Short"
        Me.cldExpectDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldExpectDate.Location = New System.Drawing.Point(337, 56)
        Me.cldExpectDate.LockedEdit = True
        Me.cldExpectDate.Mask = "00/00/0000"
        Me.cldExpectDate.Name = "cldExpectDate"
        Me.cldExpectDate.Size = New System.Drawing.Size(86, 20)
        Me.cldExpectDate.TabIndex = 11
        Me.cldExpectDate.Text = "18072013"
        Me.cldExpectDate.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        '
        'cldDocumentDate
        '
        '
        '
        '
        Me.cldDocumentDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.cldDocumentDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDocumentDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.cldDocumentDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.cldDocumentDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.cldDocumentDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDocumentDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldDocumentDate.Enabled = False
        Me.cldDocumentDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldDocumentDate.FocusHighlightEnabled = True
        Me.cldDocumentDate.Format = "Short"
        Me.cldDocumentDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldDocumentDate.Location = New System.Drawing.Point(337, 34)
        Me.cldDocumentDate.LockedEdit = True
        Me.cldDocumentDate.Mask = "00/00/0000"
        Me.cldDocumentDate.Name = "cldDocumentDate"
        Me.cldDocumentDate.Size = New System.Drawing.Size(86, 20)
        Me.cldDocumentDate.TabIndex = 7
        Me.cldDocumentDate.Text = "18072013"
        Me.cldDocumentDate.Value = New Date(2013, 7, 18, 0, 0, 0, 0)
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label9.GradientRightToLeft = False
        Me.JS_Label9.Location = New System.Drawing.Point(251, 34)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label9.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.TabIndex = 6
        Me.JS_Label9.Text = "Ngày lập:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label9.UseGradient = False
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(251, 56)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(84, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 10
        Me.JS_Label2.Text = "Ngày thực hiện:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'txtDocumentID
        '
        Me.txtDocumentID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtDocumentID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtDocumentID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDocumentID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtDocumentID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtDocumentID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.[Single]
        Me.txtDocumentID.Border.Class = "TextBoxBorder"
        Me.txtDocumentID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDocumentID.Enabled = False
        Me.txtDocumentID.FocusHighlightEnabled = True
        Me.txtDocumentID.IsASCII = True
        Me.txtDocumentID.Location = New System.Drawing.Point(117, 12)
        Me.txtDocumentID.LockedEdit = True
        Me.txtDocumentID.MaxLength = 15
        Me.txtDocumentID.Name = "txtDocumentID"
        Me.txtDocumentID.PreventEnterBeep = True
        Me.txtDocumentID.Size = New System.Drawing.Size(126, 20)
        Me.txtDocumentID.TabIndex = 1
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(14, 12)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Số chứng từ:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(3, 91)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1178, 5)
        Me.Label1.TabIndex = 1
        '
        'dgvDetail
        '
        Me.dgvDetail.AllowUserToAddRows = False
        Me.dgvDetail.AllowUserToDeleteRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Linen
        Me.dgvDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvDetail.AutoColumnsName = True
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
        Me.dgvDetail.IsHideZero = True
        Me.dgvDetail.IsMenu = True
        Me.dgvDetail.IsSearchBarEnable = True
        Me.dgvDetail.IsShow = False
        Me.dgvDetail.IsUseAdvMenu = False
        Me.dgvDetail.IsUsedID = False
        Me.dgvDetail.IsUseSearchBar = True
        Me.dgvDetail.IsUseSummaryBar = True
        Me.dgvDetail.Location = New System.Drawing.Point(194, 57)
        Me.dgvDetail.LockedEdit = False
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.ShowRowNumber = True
        Me.dgvDetail.Size = New System.Drawing.Size(240, 150)
        Me.dgvDetail.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvDetail.SQLException = ""
        Me.dgvDetail.SQLNoRow = ""
        Me.dgvDetail.SQLOrder = ""
        Me.dgvDetail.SQLResult = ""
        Me.dgvDetail.SQLSelect = ""
        Me.dgvDetail.SQLWhere = ""
        Me.dgvDetail.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvDetail)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 96)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1178, 462)
        Me.Panel1.TabIndex = 2
        '
        'IV_frmIERequiredTruck_Detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1184, 561)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_Panel1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "IV_frmIERequiredTruck_Detail"
        Me.Text = "Chi tiết Hàng hóa giao nhận"
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgvDetail As Cyvotor.Libs.JS_GridX
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cldDocumentDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label9 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDocumentID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldExpectDate As Cyvotor.Libs.JS_Date
    Friend WithEvents cmbIVTransID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label8 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbRQTransID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label6 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbBranchID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents btnHome As Cyvotor.Libs.JS_Button
    Friend WithEvents btnSum As Cyvotor.Libs.JS_Button
End Class
