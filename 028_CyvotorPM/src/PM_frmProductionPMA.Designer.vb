<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PM_frmProductionPMA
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
        Me.btnRun = New Cyvotor.Libs.JS_Button()
        Me.cmbValue = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvList = New Cyvotor.Libs.JS_GridX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.JS_Fillter1 = New Cyvotor.Libs.JS_Fillter()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.JS_Panel1.Controls.Add(Me.btnRun)
        Me.JS_Panel1.Controls.Add(Me.cmbValue)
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
        Me.btnOK.Size = New System.Drawing.Size(100, 26)
        Me.btnOK.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.btnOK.Symbol = ChrW(&HF00C)
        Me.btnOK.SymbolSize = 12.0!
        Me.btnOK.TabIndex = 3
        Me.btnOK.Tag2 = Nothing
        Me.btnOK.Text = "Chọn tất cả"
        Me.btnOK.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'btnRun
        '
        Me.btnRun.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRun.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnRun.Location = New System.Drawing.Point(269, 7)
        Me.btnRun.LockedEdit = False
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(66, 26)
        Me.btnRun.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.btnRun.Symbol = ChrW(&HF021)
        Me.btnRun.SymbolSize = 12.0!
        Me.btnRun.TabIndex = 2
        Me.btnRun.Tag2 = Nothing
        Me.btnRun.Text = "Cập nhật"
        Me.btnRun.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'cmbValue
        '
        Me.cmbValue.Location = New System.Drawing.Point(112, 10)
        Me.cmbValue.Name = "cmbValue"
        Me.cmbValue.Size = New System.Drawing.Size(150, 20)
        Me.cmbValue.TabIndex = 1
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
        Me.JS_Label1.Text = "Xét duyệt:"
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
        Me.dgvList.IsHideZero = True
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
        Me.dgvList.Size = New System.Drawing.Size(840, 398)
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvList.SQLException = ""
        Me.dgvList.SQLNoRow = ""
        Me.dgvList.SQLOrder = ""
        Me.dgvList.SQLResult = ""
        Me.dgvList.SQLSelect = ""
        Me.dgvList.SQLWhere = ""
        Me.dgvList.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvList)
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
        'PM_frmProductionPMA
        '
                Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(850, 477)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.JS_Fillter1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_Panel1)
        Me.KeyPreview = True
        Me.Name = "PM_frmProductionPMA"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "Production PMA"
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.JS_Fillter1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgvList As Cyvotor.Libs.JS_GridX
    Friend WithEvents cmbValue As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnRun As Cyvotor.Libs.JS_Button
    Friend WithEvents btnClose As Cyvotor.Libs.JS_Button
    Friend WithEvents btnOK As Cyvotor.Libs.JS_Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_Fillter1 As Cyvotor.Libs.JS_Fillter
End Class
