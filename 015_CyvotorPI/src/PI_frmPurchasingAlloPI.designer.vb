<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PI_frmPurchasingAlloPI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PI_frmPurchasingAlloPI))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlValue = New Cyvotor.Libs.JS_Panel()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.lblMRowID = New Cyvotor.Libs.JS_Label()
        Me.nudBaseAmtVAT = New Cyvotor.Libs.JS_NumericUpDown()
        Me.opt3 = New Cyvotor.Libs.JS_RadioButton()
        Me.opt2 = New Cyvotor.Libs.JS_RadioButton()
        Me.opt1 = New Cyvotor.Libs.JS_RadioButton()
        Me.nudPer = New Cyvotor.Libs.JS_NumericUpDown()
        Me.cmbVATID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.nudBaseAmtBefVAT = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgvDetail = New Cyvotor.Libs.JS_Grid()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dgvList = New Cyvotor.Libs.JS_GridX()
        Me.pnlValue.SuspendLayout()
        CType(Me.nudBaseAmtVAT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudBaseAmtBefVAT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.JS_ActionBar1.EditText = "&Chọn"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(5, 631)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = False
        Me.JS_ActionBar1.Size = New System.Drawing.Size(998, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 6
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Location = New System.Drawing.Point(5, 626)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(998, 5)
        Me.Label1.TabIndex = 5
        '
        'pnlValue
        '
        Me.pnlValue.BorderColor = System.Drawing.Color.SteelBlue
        Me.pnlValue.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.pnlValue.Controls.Add(Me.JS_Label3)
        Me.pnlValue.Controls.Add(Me.lblMRowID)
        Me.pnlValue.Controls.Add(Me.nudBaseAmtVAT)
        Me.pnlValue.Controls.Add(Me.opt3)
        Me.pnlValue.Controls.Add(Me.opt2)
        Me.pnlValue.Controls.Add(Me.opt1)
        Me.pnlValue.Controls.Add(Me.nudPer)
        Me.pnlValue.Controls.Add(Me.cmbVATID)
        Me.pnlValue.Controls.Add(Me.JS_Label2)
        Me.pnlValue.Controls.Add(Me.nudBaseAmtBefVAT)
        Me.pnlValue.Controls.Add(Me.JS_Label1)
        Me.pnlValue.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlValue.Location = New System.Drawing.Point(5, 5)
        Me.pnlValue.Name = "pnlValue"
        Me.pnlValue.Size = New System.Drawing.Size(998, 85)
        Me.pnlValue.TabIndex = 0
        Me.pnlValue.Value = 1
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 55)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(188, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 8
        Me.JS_Label3.Text = "Tiền thuế GTGT:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'lblMRowID
        '
        Me.lblMRowID.BackColor = System.Drawing.Color.SteelBlue
        Me.lblMRowID.EndColor = System.Drawing.Color.SteelBlue
        Me.lblMRowID.ForeColor = System.Drawing.Color.White
        Me.lblMRowID.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.lblMRowID.GradientRightToLeft = False
        Me.lblMRowID.Location = New System.Drawing.Point(180, 55)
        Me.lblMRowID.Name = "lblMRowID"
        Me.lblMRowID.Size = New System.Drawing.Size(20, 20)
        Me.lblMRowID.StartColor = System.Drawing.Color.SteelBlue
        Me.lblMRowID.TabIndex = 10
        Me.lblMRowID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMRowID.UseGradient = False
        '
        'nudBaseAmtVAT
        '
        Me.nudBaseAmtVAT.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudBaseAmtVAT.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudBaseAmtVAT.Enabled = False
        Me.nudBaseAmtVAT.FocusColor = System.Drawing.Color.Yellow
        Me.nudBaseAmtVAT.Location = New System.Drawing.Point(203, 55)
        Me.nudBaseAmtVAT.LockedEdit = False
        Me.nudBaseAmtVAT.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudBaseAmtVAT.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudBaseAmtVAT.Name = "nudBaseAmtVAT"
        Me.nudBaseAmtVAT.Size = New System.Drawing.Size(143, 20)
        Me.nudBaseAmtVAT.TabIndex = 9
        Me.nudBaseAmtVAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudBaseAmtVAT.ThousandsSeparator = True
        '
        'opt3
        '
        Me.opt3.AutoSize = True
        Me.opt3.Location = New System.Drawing.Point(363, 57)
        Me.opt3.LockedEdit = False
        Me.opt3.Name = "opt3"
        Me.opt3.Size = New System.Drawing.Size(117, 18)
        Me.opt3.TabIndex = 7
        Me.opt3.TabStop = True
        Me.opt3.Text = "Phân bổ theo giá trị"
        Me.opt3.UseVisualStyleBackColor = True
        Me.opt3.Value = CType(3, Byte)
        '
        'opt2
        '
        Me.opt2.AutoSize = True
        Me.opt2.Location = New System.Drawing.Point(363, 34)
        Me.opt2.LockedEdit = False
        Me.opt2.Name = "opt2"
        Me.opt2.Size = New System.Drawing.Size(142, 18)
        Me.opt2.TabIndex = 6
        Me.opt2.TabStop = True
        Me.opt2.Text = "Phân bổ theo định lượng"
        Me.opt2.UseVisualStyleBackColor = True
        Me.opt2.Value = CType(2, Byte)
        '
        'opt1
        '
        Me.opt1.AutoSize = True
        Me.opt1.Checked = True
        Me.opt1.Location = New System.Drawing.Point(363, 11)
        Me.opt1.LockedEdit = False
        Me.opt1.Name = "opt1"
        Me.opt1.Size = New System.Drawing.Size(134, 18)
        Me.opt1.TabIndex = 5
        Me.opt1.TabStop = True
        Me.opt1.Text = "Phân bổ theo số lượng"
        Me.opt1.UseVisualStyleBackColor = True
        Me.opt1.Value = CType(1, Byte)
        '
        'nudPer
        '
        Me.nudPer.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudPer.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudPer.Enabled = False
        Me.nudPer.FocusColor = System.Drawing.Color.Yellow
        Me.nudPer.Location = New System.Drawing.Point(268, 33)
        Me.nudPer.LockedEdit = False
        Me.nudPer.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudPer.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudPer.Name = "nudPer"
        Me.nudPer.Size = New System.Drawing.Size(78, 20)
        Me.nudPer.TabIndex = 4
        Me.nudPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudPer.ThousandsSeparator = True
        '
        'cmbVATID
        '
        Me.cmbVATID.BackColor = System.Drawing.SystemColors.Window
        Me.cmbVATID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbVATID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVATID.Border.Class = "TextBoxBorder"
        Me.cmbVATID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbVATID.Cached = Nothing
        Me.cmbVATID.CacheID = Nothing
        Me.cmbVATID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbVATID.ColumnHeadersVisible = True
        Me.cmbVATID.ColumnShow = CType(2, Byte)
        Me.cmbVATID.FillterVisible = False
        Me.cmbVATID.FocusHighlightEnabled = True
        Me.cmbVATID.iAllow = CType(0, Byte)
        Me.cmbVATID.iOption = CType(0, Byte)
        Me.cmbVATID.IsASCII = True
        Me.cmbVATID.IsEmbed = False
        Me.cmbVATID.IsUseSP = False
        Me.cmbVATID.Location = New System.Drawing.Point(203, 33)
        Me.cmbVATID.LockedEdit = False
        Me.cmbVATID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbVATID.Name = "cmbVATID"
        Me.cmbVATID.PreventEnterBeep = True
        Me.cmbVATID.RowHeadersVisible = True
        Me.cmbVATID.SelectedIndex = -1
        Me.cmbVATID.SelectedValue = ""
        Me.cmbVATID.Size = New System.Drawing.Size(62, 20)
        Me.cmbVATID.SQLSearchID = Nothing
        Me.cmbVATID.SQLTableName = ""
        Me.cmbVATID.SQLValueMember = Nothing
        Me.cmbVATID.TabIndex = 3
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(12, 33)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(188, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 2
        Me.JS_Label2.Text = "Thuế suất thuế GTGT:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'nudBaseAmtBefVAT
        '
        Me.nudBaseAmtBefVAT.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudBaseAmtBefVAT.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudBaseAmtBefVAT.FocusColor = System.Drawing.Color.Yellow
        Me.nudBaseAmtBefVAT.Location = New System.Drawing.Point(203, 10)
        Me.nudBaseAmtBefVAT.LockedEdit = False
        Me.nudBaseAmtBefVAT.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudBaseAmtBefVAT.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudBaseAmtBefVAT.Name = "nudBaseAmtBefVAT"
        Me.nudBaseAmtBefVAT.Size = New System.Drawing.Size(143, 20)
        Me.nudBaseAmtBefVAT.TabIndex = 1
        Me.nudBaseAmtBefVAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudBaseAmtBefVAT.ThousandsSeparator = True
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
        Me.JS_Label1.Size = New System.Drawing.Size(188, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Tổng giá trị cần phân bổ (chưa thuế):"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(5, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(998, 5)
        Me.Label2.TabIndex = 1
        '
        'dgvDetail
        '
        Me.dgvDetail.AllowUserToAddRows = False
        Me.dgvDetail.AllowUserToDeleteRows = False
        Me.dgvDetail.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Linen
        Me.dgvDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDetail.AutoColumnsName = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDetail.ControlAutoShow = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDetail.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvDetail.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dgvDetail.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvDetail.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvDetail.IsFindAuto = True
        Me.dgvDetail.IsHideZero = True
        Me.dgvDetail.IsMenu = False
        Me.dgvDetail.IsShow = False
        Me.dgvDetail.IsUsedID = False
        Me.dgvDetail.Location = New System.Drawing.Point(5, 359)
        Me.dgvDetail.LockedEdit = False
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.ShowRowNumber = True
        Me.dgvDetail.Size = New System.Drawing.Size(998, 267)
        Me.dgvDetail.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvDetail.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label3.Location = New System.Drawing.Point(5, 354)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(998, 5)
        Me.Label3.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvList)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 95)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(998, 259)
        Me.Panel1.TabIndex = 2
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Me.dgvList.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Linen
        Me.dgvList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvList.AutoColumnsName = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvList.ControlAutoShow = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.EnabledTop = True
        Me.dgvList.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvList.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvList.IsFindAuto = True
        Me.dgvList.IsHideZero = False
        Me.dgvList.IsMenu = False
        Me.dgvList.IsSearchBarEnable = True
        Me.dgvList.IsShow = False
        Me.dgvList.IsUseAdvMenu = False
        Me.dgvList.IsUsedID = False
        Me.dgvList.IsUseSearchBar = True
        Me.dgvList.IsUseSummaryBar = True
        Me.dgvList.Location = New System.Drawing.Point(0, 0)
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.Size = New System.Drawing.Size(998, 259)
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvList.SQLException = ""
        Me.dgvList.SQLNoRow = ""
        Me.dgvList.SQLOrder = ""
        Me.dgvList.SQLResult = ""
        Me.dgvList.SQLSelect = ""
        Me.dgvList.SQLWhere = ""
        Me.dgvList.TabIndex = 0
        '
        'PI_frmPurchasingAlloPI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 662)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dgvDetail)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pnlValue)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "PI_frmPurchasingAlloPI"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "Phiếu mua hàng"
        Me.pnlValue.ResumeLayout(False)
        Me.pnlValue.PerformLayout()
        CType(Me.nudBaseAmtVAT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudBaseAmtBefVAT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_ActionBar1 As Libs.JS_ActionBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlValue As Libs.JS_Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgvDetail As Libs.JS_Grid
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dgvList As Libs.JS_GridX
    Friend WithEvents JS_Label1 As Libs.JS_Label
    Friend WithEvents nudPer As Libs.JS_NumericUpDown
    Friend WithEvents cmbVATID As Libs.JS_ComboEx
    Friend WithEvents JS_Label2 As Libs.JS_Label
    Friend WithEvents nudBaseAmtBefVAT As Libs.JS_NumericUpDown
    Friend WithEvents opt1 As Libs.JS_RadioButton
    Friend WithEvents nudBaseAmtVAT As Libs.JS_NumericUpDown
    Friend WithEvents JS_Label3 As Libs.JS_Label
    Friend WithEvents opt3 As Libs.JS_RadioButton
    Friend WithEvents opt2 As Libs.JS_RadioButton
    Friend WithEvents lblMRowID As Libs.JS_Label
End Class
