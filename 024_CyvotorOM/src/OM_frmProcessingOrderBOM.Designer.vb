<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OM_frmProcessingOrderBOM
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OM_frmProcessingOrderBOM))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.dgvM = New Cyvotor.Libs.JS_Grid
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.lblPPMRowID = New System.Windows.Forms.Label
        Me.lblSOMRowID = New System.Windows.Forms.Label
        Me.lblPMFRowID = New System.Windows.Forms.Label
        Me.txtVolUMID = New Cyvotor.Libs.JS_TextBox
        Me.txtInvUMID = New Cyvotor.Libs.JS_TextBox
        Me.nudVolQty = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label
        Me.nudInvQty = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label
        Me.txtFItemName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label
        Me.txtFItemID = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.btnCFI = New Cyvotor.Libs.JS_Button
        Me.dgvF = New Cyvotor.Libs.JS_Grid
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.dgvM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudVolQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInvQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.dgvM, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.JS_ActionBar1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.JS_Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(302, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(708, 606)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'dgvM
        '
        Me.dgvM.AllowUserToAddRows = False
        Me.dgvM.AllowUserToDeleteRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Linen
        Me.dgvM.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvM.AutoColumnsName = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvM.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvM.ControlAutoShow = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvM.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvM.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvM.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvM.IsHideZero = True
        Me.dgvM.IsMenu = True
        Me.dgvM.IsShow = False
        Me.dgvM.IsUsedID = False
        Me.dgvM.Location = New System.Drawing.Point(3, 93)
        Me.dgvM.LockedEdit = False
        Me.dgvM.Name = "dgvM"
        Me.dgvM.ShowRowNumber = True
        Me.dgvM.Size = New System.Drawing.Size(702, 478)
        Me.dgvM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvM.TabIndex = 1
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
        Me.JS_ActionBar1.EditText = "&Chấp nhận"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 577)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = False
        Me.JS_ActionBar1.Size = New System.Drawing.Size(702, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 2
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.lblPPMRowID)
        Me.JS_Panel1.Controls.Add(Me.lblSOMRowID)
        Me.JS_Panel1.Controls.Add(Me.lblPMFRowID)
        Me.JS_Panel1.Controls.Add(Me.txtVolUMID)
        Me.JS_Panel1.Controls.Add(Me.txtInvUMID)
        Me.JS_Panel1.Controls.Add(Me.nudVolQty)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.nudInvQty)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.txtFItemName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtFItemID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Controls.Add(Me.btnCFI)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel1.Location = New System.Drawing.Point(3, 3)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(702, 84)
        Me.JS_Panel1.TabIndex = 3
        Me.JS_Panel1.Value = 0
        '
        'lblPPMRowID
        '
        Me.lblPPMRowID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblPPMRowID.Location = New System.Drawing.Point(376, 12)
        Me.lblPPMRowID.Name = "lblPPMRowID"
        Me.lblPPMRowID.Size = New System.Drawing.Size(62, 16)
        Me.lblPPMRowID.TabIndex = 13
        Me.lblPPMRowID.Text = "PPMRowID"
        '
        'lblSOMRowID
        '
        Me.lblSOMRowID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblSOMRowID.Location = New System.Drawing.Point(305, 12)
        Me.lblSOMRowID.Name = "lblSOMRowID"
        Me.lblSOMRowID.Size = New System.Drawing.Size(62, 16)
        Me.lblSOMRowID.TabIndex = 12
        Me.lblSOMRowID.Text = "SOMRowID"
        '
        'lblPMFRowID
        '
        Me.lblPMFRowID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblPMFRowID.Location = New System.Drawing.Point(229, 12)
        Me.lblPMFRowID.Name = "lblPMFRowID"
        Me.lblPMFRowID.Size = New System.Drawing.Size(62, 16)
        Me.lblPMFRowID.TabIndex = 11
        Me.lblPMFRowID.Text = "PMFRowID"
        '
        'txtVolUMID
        '
        Me.txtVolUMID.BackColor = System.Drawing.SystemColors.Window
        Me.txtVolUMID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVolUMID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtVolUMID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVolUMID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVolUMID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVolUMID.Border.Class = "TextBoxBorder"
        Me.txtVolUMID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVolUMID.FocusHighlightEnabled = True
        Me.txtVolUMID.IsASCII = False
        Me.txtVolUMID.Location = New System.Drawing.Point(512, 54)
        Me.txtVolUMID.LockedEdit = False
        Me.txtVolUMID.Name = "txtVolUMID"
        Me.txtVolUMID.PreventEnterBeep = True
        Me.txtVolUMID.ReadOnly = True
        Me.txtVolUMID.Size = New System.Drawing.Size(80, 20)
        Me.txtVolUMID.TabIndex = 9
        '
        'txtInvUMID
        '
        Me.txtInvUMID.BackColor = System.Drawing.SystemColors.Window
        Me.txtInvUMID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvUMID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvUMID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvUMID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvUMID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvUMID.Border.Class = "TextBoxBorder"
        Me.txtInvUMID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvUMID.FocusHighlightEnabled = True
        Me.txtInvUMID.IsASCII = False
        Me.txtInvUMID.Location = New System.Drawing.Point(219, 54)
        Me.txtInvUMID.LockedEdit = False
        Me.txtInvUMID.Name = "txtInvUMID"
        Me.txtInvUMID.PreventEnterBeep = True
        Me.txtInvUMID.ReadOnly = True
        Me.txtInvUMID.Size = New System.Drawing.Size(80, 20)
        Me.txtInvUMID.TabIndex = 8
        '
        'nudVolQty
        '
        Me.nudVolQty.BackColor = System.Drawing.Color.White
        Me.nudVolQty.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudVolQty.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudVolQty.DecimalPlaces = 2
        Me.nudVolQty.FocusColor = System.Drawing.Color.Yellow
        Me.nudVolQty.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nudVolQty.Location = New System.Drawing.Point(388, 54)
        Me.nudVolQty.LockedEdit = False
        Me.nudVolQty.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudVolQty.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudVolQty.Name = "nudVolQty"
        Me.nudVolQty.ReadOnly = True
        Me.nudVolQty.Size = New System.Drawing.Size(120, 20)
        Me.nudVolQty.TabIndex = 7
        Me.nudVolQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudVolQty.ThousandsSeparator = True
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(305, 54)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 6
        Me.JS_Label4.Text = "Định lượng:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'nudInvQty
        '
        Me.nudInvQty.BackColor = System.Drawing.Color.White
        Me.nudInvQty.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudInvQty.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudInvQty.DecimalPlaces = 2
        Me.nudInvQty.FocusColor = System.Drawing.Color.Yellow
        Me.nudInvQty.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.nudInvQty.Location = New System.Drawing.Point(95, 54)
        Me.nudInvQty.LockedEdit = False
        Me.nudInvQty.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudInvQty.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudInvQty.Name = "nudInvQty"
        Me.nudInvQty.ReadOnly = True
        Me.nudInvQty.Size = New System.Drawing.Size(120, 20)
        Me.nudInvQty.TabIndex = 5
        Me.nudInvQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudInvQty.ThousandsSeparator = True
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
        Me.JS_Label3.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 4
        Me.JS_Label3.Text = "Số lượng:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'txtFItemName
        '
        Me.txtFItemName.BackColor = System.Drawing.SystemColors.Window
        Me.txtFItemName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFItemName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtFItemName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFItemName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFItemName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFItemName.Border.Class = "TextBoxBorder"
        Me.txtFItemName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFItemName.FocusHighlightEnabled = True
        Me.txtFItemName.IsASCII = False
        Me.txtFItemName.Location = New System.Drawing.Point(95, 32)
        Me.txtFItemName.LockedEdit = False
        Me.txtFItemName.Name = "txtFItemName"
        Me.txtFItemName.PreventEnterBeep = True
        Me.txtFItemName.ReadOnly = True
        Me.txtFItemName.Size = New System.Drawing.Size(497, 20)
        Me.txtFItemName.TabIndex = 3
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 2
        Me.JS_Label2.Text = "Tên sản phẩm:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'txtFItemID
        '
        Me.txtFItemID.BackColor = System.Drawing.SystemColors.Window
        Me.txtFItemID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFItemID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtFItemID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFItemID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFItemID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtFItemID.Border.Class = "TextBoxBorder"
        Me.txtFItemID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFItemID.FocusHighlightEnabled = True
        Me.txtFItemID.IsASCII = False
        Me.txtFItemID.Location = New System.Drawing.Point(95, 10)
        Me.txtFItemID.LockedEdit = False
        Me.txtFItemID.Name = "txtFItemID"
        Me.txtFItemID.PreventEnterBeep = True
        Me.txtFItemID.ReadOnly = True
        Me.txtFItemID.Size = New System.Drawing.Size(120, 20)
        Me.txtFItemID.TabIndex = 1
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Sản phẩm:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'btnCFI
        '
        Me.btnCFI.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCFI.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnCFI.Location = New System.Drawing.Point(500, 10)
        Me.btnCFI.LockedEdit = False
        Me.btnCFI.Name = "btnCFI"
        Me.btnCFI.Size = New System.Drawing.Size(92, 20)
        Me.btnCFI.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnCFI.Symbol = ChrW(&HF00B)
        Me.btnCFI.SymbolSize = 12.0!
        Me.btnCFI.TabIndex = 10
        Me.btnCFI.Tag2 = Nothing
        Me.btnCFI.Text = "Chọn nhanh"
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
        Me.dgvF.Dock = System.Windows.Forms.DockStyle.Left
        Me.dgvF.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.None
        Me.dgvF.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvF.IsHideZero = True
        Me.dgvF.IsMenu = False
        Me.dgvF.IsShow = False
        Me.dgvF.IsUsedID = False
        Me.dgvF.Location = New System.Drawing.Point(3, 3)
        Me.dgvF.LockedEdit = False
        Me.dgvF.Name = "dgvF"
        Me.dgvF.ShowRowNumber = True
        Me.dgvF.Size = New System.Drawing.Size(299, 606)
        Me.dgvF.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvF.TabIndex = 0
        '
        'OM_frmProcessingOrderBOM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1013, 612)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.dgvF)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PM_frmProductionOrderBOM"
        Me.Text = "Chỉnh sửa định mức LSX"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.dgvM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.nudVolQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInvQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents dgvM As Cyvotor.Libs.JS_Grid
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents txtFItemName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtFItemID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudVolQty As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudInvQty As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents txtVolUMID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtInvUMID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents btnCFI As Cyvotor.Libs.JS_Button
    Friend WithEvents dgvF As Cyvotor.Libs.JS_Grid
    Friend WithEvents lblPMFRowID As System.Windows.Forms.Label
    Friend WithEvents lblPPMRowID As System.Windows.Forms.Label
    Friend WithEvents lblSOMRowID As System.Windows.Forms.Label
End Class
