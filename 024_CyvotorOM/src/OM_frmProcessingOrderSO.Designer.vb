<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OM_frmProcessingOrderSO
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.btnClose = New Cyvotor.Libs.JS_Button()
        Me.btnOK = New Cyvotor.Libs.JS_Button()
        Me.btnCalc = New Cyvotor.Libs.JS_Button()
        Me.txtID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvDetail = New Cyvotor.Libs.JS_GridX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.JS_Fillter1 = New Cyvotor.Libs.JS_Fillter()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.JS_Fillter1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.btnClose)
        Me.JS_Panel1.Controls.Add(Me.btnOK)
        Me.JS_Panel1.Controls.Add(Me.btnCalc)
        Me.JS_Panel1.Controls.Add(Me.txtID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(5, 5)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(840, 40)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'btnClose
        '
        Me.btnClose.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnClose.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(763, 7)
        Me.btnClose.LockedEdit = False
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(66, 26)
        Me.btnClose.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnClose.Symbol = ChrW(&HF015)
        Me.btnClose.SymbolSize = 12.0!
        Me.btnClose.TabIndex = 4
        Me.btnClose.Tag2 = Nothing
        Me.btnClose.Text = "Đó&ng"
        Me.btnClose.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'btnOK
        '
        Me.btnOK.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnOK.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnOK.Location = New System.Drawing.Point(341, 7)
        Me.btnOK.LockedEdit = False
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(66, 26)
        Me.btnOK.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.btnOK.Symbol = ChrW(&HF00C)
        Me.btnOK.SymbolSize = 12.0!
        Me.btnOK.TabIndex = 3
        Me.btnOK.Tag2 = Nothing
        Me.btnOK.Text = "&Chọn"
        Me.btnOK.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'btnCalc
        '
        Me.btnCalc.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCalc.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnCalc.Location = New System.Drawing.Point(269, 7)
        Me.btnCalc.LockedEdit = False
        Me.btnCalc.Name = "btnCalc"
        Me.btnCalc.Size = New System.Drawing.Size(66, 26)
        Me.btnCalc.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.btnCalc.Symbol = ChrW(&HF021)
        Me.btnCalc.SymbolSize = 12.0!
        Me.btnCalc.TabIndex = 2
        Me.btnCalc.Tag2 = Nothing
        Me.btnCalc.Text = "Tính"
        Me.btnCalc.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'txtID
        '
        Me.txtID.BackColor = System.Drawing.SystemColors.Window
        Me.txtID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtID.Border.Class = "TextBoxBorder"
        Me.txtID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtID.FocusHighlightEnabled = True
        Me.txtID.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtID.IsASCII = True
        Me.txtID.Location = New System.Drawing.Point(112, 7)
        Me.txtID.LockedEdit = False
        Me.txtID.MaxLength = 15
        Me.txtID.Name = "txtID"
        Me.txtID.PreventEnterBeep = True
        Me.txtID.Size = New System.Drawing.Size(150, 26)
        Me.txtID.TabIndex = 1
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.Black
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(93, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Đơn hàng:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(5, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(840, 5)
        Me.Label1.TabIndex = 1
        '
        'dgvDetail
        '
        Me.dgvDetail.AllowUserToAddRows = False
        Me.dgvDetail.AllowUserToDeleteRows = False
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
        Me.dgvDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDetail.EnabledTop = True
        Me.dgvDetail.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvDetail.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvDetail.IsFindAuto = True
        Me.dgvDetail.IsHideZero = True
        Me.dgvDetail.IsMenu = True
        Me.dgvDetail.IsSearchBarEnable = True
        Me.dgvDetail.IsShow = False
        Me.dgvDetail.IsUseAdvMenu = False
        Me.dgvDetail.IsUsedID = True
        Me.dgvDetail.IsUseSearchBar = True
        Me.dgvDetail.IsUseSummaryBar = True
        Me.dgvDetail.Location = New System.Drawing.Point(0, 0)
        Me.dgvDetail.LockedEdit = False
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.ShowRowNumber = True
        Me.dgvDetail.Size = New System.Drawing.Size(840, 398)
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
        Me.Panel1.Location = New System.Drawing.Point(5, 74)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(840, 398)
        Me.Panel1.TabIndex = 3
        '
        'JS_Fillter1
        '
        Me.JS_Fillter1.AllowUserToAddRows = False
        Me.JS_Fillter1.AllowUserToDeleteRows = False
        Me.JS_Fillter1.AllowUserToResizeColumns = False
        Me.JS_Fillter1.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Linen
        Me.JS_Fillter1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.JS_Fillter1.AutoColumnsName = True
        Me.JS_Fillter1.BindSource = Nothing
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.JS_Fillter1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.JS_Fillter1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.JS_Fillter1.ColumnHeadersVisible = False
        Me.JS_Fillter1.ControlAutoShow = True
        Me.JS_Fillter1.DataGrid = Nothing
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.JS_Fillter1.DefaultCellStyle = DataGridViewCellStyle6
        Me.JS_Fillter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Fillter1.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.JS_Fillter1.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.JS_Fillter1.IsFillter = False
        Me.JS_Fillter1.IsFindAuto = True
        Me.JS_Fillter1.IsHideZero = False
        Me.JS_Fillter1.IsMenu = False
        Me.JS_Fillter1.IsShow = False
        Me.JS_Fillter1.IsUsedID = True
        Me.JS_Fillter1.Location = New System.Drawing.Point(5, 50)
        Me.JS_Fillter1.LockedEdit = False
        Me.JS_Fillter1.MultiSelect = False
        Me.JS_Fillter1.Name = "JS_Fillter1"
        Me.JS_Fillter1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.JS_Fillter1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.JS_Fillter1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.JS_Fillter1.ShowRowNumber = False
        Me.JS_Fillter1.Size = New System.Drawing.Size(840, 24)
        Me.JS_Fillter1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.JS_Fillter1.TabIndex = 4
        '
        'OM_frmProcessingOrderSO
        '
        Me.AcceptButton = Me.btnCalc
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(850, 477)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.JS_Fillter1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_Panel1)
        Me.KeyPreview = True
        Me.Name = "OM_frmProcessingOrderSO"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "Đơn hàng"
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.JS_Fillter1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgvDetail As Cyvotor.Libs.JS_GridX
    Friend WithEvents txtID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnCalc As Cyvotor.Libs.JS_Button
    Friend WithEvents btnClose As Cyvotor.Libs.JS_Button
    Friend WithEvents btnOK As Cyvotor.Libs.JS_Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_Fillter1 As Cyvotor.Libs.JS_Fillter
End Class
