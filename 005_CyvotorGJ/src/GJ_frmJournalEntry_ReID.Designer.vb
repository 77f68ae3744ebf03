<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GJ_frmJournalEntry_ReID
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GJ_frmJournalEntry_ReID))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.txtTransName = New Cyvotor.Libs.JS_TextBox
        Me.cmbTransID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label
        Me.txtiDataName = New Cyvotor.Libs.JS_TextBox
        Me.cmbiData = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label
        Me.cmbPeriodID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.Label2 = New System.Windows.Forms.Label
        Me.dgvList = New Cyvotor.Libs.JS_Grid
        Me.JS_Panel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.txtTransName)
        Me.JS_Panel1.Controls.Add(Me.cmbTransID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.txtiDataName)
        Me.JS_Panel1.Controls.Add(Me.cmbiData)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.cmbPeriodID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(3, 3)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(880, 85)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = CType(0, Byte)
        '
        'txtTransName
        '
        Me.txtTransName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.txtTransName.Location = New System.Drawing.Point(137, 54)
        Me.txtTransName.LockedEdit = False
        Me.txtTransName.Name = "txtTransName"
        Me.txtTransName.PreventEnterBeep = True
        Me.txtTransName.Size = New System.Drawing.Size(187, 20)
        Me.txtTransName.TabIndex = 9
        '
        'cmbTransID
        '
        Me.cmbTransID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbTransID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbTransID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbTransID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbTransID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbTransID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbTransID.Border.Class = "TextBoxBorder"
        Me.cmbTransID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbTransID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbTransID.ColumnHeadersVisible = True
        Me.cmbTransID.ColumnShow = CType(2, Byte)
        Me.cmbTransID.FillterVisible = False
        Me.cmbTransID.FocusHighlightEnabled = True
        Me.cmbTransID.IsASCII = True
        Me.cmbTransID.IsEmbed = False
        Me.cmbTransID.IsUseSP = False
        Me.cmbTransID.Location = New System.Drawing.Point(84, 54)
        Me.cmbTransID.LockedEdit = False
        Me.cmbTransID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbTransID.Name = "cmbTransID"
        Me.cmbTransID.PreventEnterBeep = True
        Me.cmbTransID.RowHeadersVisible = True
        Me.cmbTransID.SelectedIndex = -1
        Me.cmbTransID.SelectedValue = ""
        Me.cmbTransID.Size = New System.Drawing.Size(50, 20)
        Me.cmbTransID.SQLSearchID = Nothing
        Me.cmbTransID.SQLValueMember = Nothing
        Me.cmbTransID.TabIndex = 8
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 7
        Me.JS_Label3.Text = "Nghiệp vụ:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'txtiDataName
        '
        Me.txtiDataName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtiDataName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiDataName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtiDataName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiDataName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiDataName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtiDataName.Border.Class = "TextBoxBorder"
        Me.txtiDataName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtiDataName.Enabled = False
        Me.txtiDataName.FocusHighlightEnabled = True
        Me.txtiDataName.IsASCII = False
        Me.txtiDataName.Location = New System.Drawing.Point(137, 32)
        Me.txtiDataName.LockedEdit = False
        Me.txtiDataName.Name = "txtiDataName"
        Me.txtiDataName.PreventEnterBeep = True
        Me.txtiDataName.Size = New System.Drawing.Size(187, 20)
        Me.txtiDataName.TabIndex = 6
        '
        'cmbiData
        '
        Me.cmbiData.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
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
        Me.cmbiData.Location = New System.Drawing.Point(84, 32)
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
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 4
        Me.JS_Label2.Text = "Sổ kế toán:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'cmbPeriodID
        '
        Me.cmbPeriodID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbPeriodID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbPeriodID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbPeriodID.Border.Class = "TextBoxBorder"
        Me.cmbPeriodID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbPeriodID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbPeriodID.ColumnHeadersVisible = True
        Me.cmbPeriodID.ColumnShow = CType(2, Byte)
        Me.cmbPeriodID.FillterVisible = False
        Me.cmbPeriodID.FocusHighlightEnabled = True
        Me.cmbPeriodID.IsASCII = True
        Me.cmbPeriodID.IsEmbed = False
        Me.cmbPeriodID.IsUseSP = False
        Me.cmbPeriodID.Location = New System.Drawing.Point(244, 10)
        Me.cmbPeriodID.LockedEdit = False
        Me.cmbPeriodID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbPeriodID.Name = "cmbPeriodID"
        Me.cmbPeriodID.PreventEnterBeep = True
        Me.cmbPeriodID.RowHeadersVisible = True
        Me.cmbPeriodID.SelectedIndex = -1
        Me.cmbPeriodID.SelectedValue = ""
        Me.cmbPeriodID.Size = New System.Drawing.Size(80, 20)
        Me.cmbPeriodID.SQLSearchID = Nothing
        Me.cmbPeriodID.SQLValueMember = Nothing
        Me.cmbPeriodID.TabIndex = 3
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(172, 10)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 2
        Me.JS_Label1.Text = "Kỳ kế toán:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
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
        Me.cmbBranchID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbBranchID.ColumnHeadersVisible = True
        Me.cmbBranchID.ColumnShow = CType(2, Byte)
        Me.cmbBranchID.FillterVisible = False
        Me.cmbBranchID.FocusHighlightEnabled = True
        Me.cmbBranchID.IsASCII = True
        Me.cmbBranchID.IsEmbed = False
        Me.cmbBranchID.IsUseSP = False
        Me.cmbBranchID.Location = New System.Drawing.Point(84, 10)
        Me.cmbBranchID.LockedEdit = False
        Me.cmbBranchID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbBranchID.Name = "cmbBranchID"
        Me.cmbBranchID.PreventEnterBeep = True
        Me.cmbBranchID.RowHeadersVisible = True
        Me.cmbBranchID.SelectedIndex = -1
        Me.cmbBranchID.SelectedValue = ""
        Me.cmbBranchID.Size = New System.Drawing.Size(80, 20)
        Me.cmbBranchID.SQLSearchID = Nothing
        Me.cmbBranchID.SQLValueMember = Nothing
        Me.cmbBranchID.TabIndex = 1
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 0
        Me.JS_Label6.Text = "Chi nhánh:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(3, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(880, 5)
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
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.EditText = "Đánh số chứng từ"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Left
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 93)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(880, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 2
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(3, 119)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(880, 5)
        Me.Label2.TabIndex = 3
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Me.dgvList.AllowUserToResizeRows = False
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
        Me.dgvList.IsHideZero = False
        Me.dgvList.IsMenu = True
        Me.dgvList.IsShow = False
        Me.dgvList.IsUsedID = False
        Me.dgvList.Location = New System.Drawing.Point(3, 124)
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.Size = New System.Drawing.Size(880, 474)
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvList.TabIndex = 4
        '
        'GJ_frmJournalEntry_ReID
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(886, 601)
        Me.Controls.Add(Me.dgvList)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_Panel1)
        Me.KeyPreview = True
        Me.Name = "GJ_frmJournalEntry_ReID"
        Me.Text = "Tạo lại số chứng từ liên tục"
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgvList As Cyvotor.Libs.JS_Grid
    Friend WithEvents cmbBranchID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label6 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbPeriodID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbiData As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtiDataName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtTransName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbTransID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
End Class
