<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RM_frmGiftObj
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RM_frmGiftObj))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.dgvObj1 = New Cyvotor.Libs.JS_GridX()
        Me.JS_Panel2 = New Cyvotor.Libs.JS_Panel()
        Me.dgvObj2 = New Cyvotor.Libs.JS_GridX()
        Me.btnAdd1 = New Cyvotor.Libs.JS_Button()
        Me.btnAdd2 = New Cyvotor.Libs.JS_Button()
        Me.btnDel2 = New Cyvotor.Libs.JS_Button()
        Me.btnDel1 = New Cyvotor.Libs.JS_Button()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.dgvObj1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_Panel2.SuspendLayout()
        CType(Me.dgvObj2, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.EditText = "Chọn"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 3)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = False
        Me.JS_ActionBar1.Size = New System.Drawing.Size(993, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 0
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(3, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(993, 5)
        Me.Label1.TabIndex = 1
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.dgvObj1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.JS_Panel1.Location = New System.Drawing.Point(3, 34)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(470, 517)
        Me.JS_Panel1.TabIndex = 2
        Me.JS_Panel1.Value = 0
        '
        'dgvObj1
        '
        Me.dgvObj1.AllowUserToAddRows = False
        Me.dgvObj1.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Linen
        Me.dgvObj1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvObj1.AutoColumnsName = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvObj1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvObj1.ControlAutoShow = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvObj1.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvObj1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvObj1.EnabledTop = True
        Me.dgvObj1.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvObj1.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvObj1.IsFindAuto = True
        Me.dgvObj1.IsHideZero = True
        Me.dgvObj1.IsMenu = True
        Me.dgvObj1.IsSearchBarEnable = True
        Me.dgvObj1.IsShow = False
        Me.dgvObj1.IsUseAdvMenu = False
        Me.dgvObj1.IsUsedID = False
        Me.dgvObj1.IsUseSearchBar = True
        Me.dgvObj1.IsUseSummaryBar = True
        Me.dgvObj1.Location = New System.Drawing.Point(0, 0)
        Me.dgvObj1.LockedEdit = False
        Me.dgvObj1.Name = "dgvObj1"
        Me.dgvObj1.ShowRowNumber = True
        Me.dgvObj1.Size = New System.Drawing.Size(470, 517)
        Me.dgvObj1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvObj1.SQLException = ""
        Me.dgvObj1.SQLNoRow = ""
        Me.dgvObj1.SQLOrder = ""
        Me.dgvObj1.SQLResult = ""
        Me.dgvObj1.SQLSelect = ""
        Me.dgvObj1.SQLWhere = ""
        Me.dgvObj1.TabIndex = 0
        '
        'JS_Panel2
        '
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.dgvObj2)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.JS_Panel2.Location = New System.Drawing.Point(526, 34)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(470, 517)
        Me.JS_Panel2.TabIndex = 3
        Me.JS_Panel2.Value = 0
        '
        'dgvObj2
        '
        Me.dgvObj2.AllowUserToAddRows = False
        Me.dgvObj2.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Linen
        Me.dgvObj2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvObj2.AutoColumnsName = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvObj2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvObj2.ControlAutoShow = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvObj2.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvObj2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvObj2.EnabledTop = True
        Me.dgvObj2.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvObj2.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvObj2.IsFindAuto = True
        Me.dgvObj2.IsHideZero = True
        Me.dgvObj2.IsMenu = True
        Me.dgvObj2.IsSearchBarEnable = True
        Me.dgvObj2.IsShow = False
        Me.dgvObj2.IsUseAdvMenu = False
        Me.dgvObj2.IsUsedID = False
        Me.dgvObj2.IsUseSearchBar = True
        Me.dgvObj2.IsUseSummaryBar = True
        Me.dgvObj2.Location = New System.Drawing.Point(0, 0)
        Me.dgvObj2.LockedEdit = False
        Me.dgvObj2.Name = "dgvObj2"
        Me.dgvObj2.ShowRowNumber = True
        Me.dgvObj2.Size = New System.Drawing.Size(470, 517)
        Me.dgvObj2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvObj2.SQLException = ""
        Me.dgvObj2.SQLNoRow = ""
        Me.dgvObj2.SQLOrder = ""
        Me.dgvObj2.SQLResult = ""
        Me.dgvObj2.SQLSelect = ""
        Me.dgvObj2.SQLWhere = ""
        Me.dgvObj2.TabIndex = 0
        '
        'btnAdd1
        '
        Me.btnAdd1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAdd1.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnAdd1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.btnAdd1.Location = New System.Drawing.Point(484, 43)
        Me.btnAdd1.LockedEdit = False
        Me.btnAdd1.Name = "btnAdd1"
        Me.btnAdd1.Size = New System.Drawing.Size(30, 24)
        Me.btnAdd1.Style = CType(6, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnAdd1.Symbol = "" & Global.Microsoft.VisualBasic.ChrW(61518)
        Me.btnAdd1.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAdd1.SymbolSize = 13.0!
        Me.btnAdd1.TabIndex = 4
        Me.btnAdd1.Tag2 = Nothing
        '
        'btnAdd2
        '
        Me.btnAdd2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAdd2.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnAdd2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.btnAdd2.Location = New System.Drawing.Point(484, 73)
        Me.btnAdd2.LockedEdit = False
        Me.btnAdd2.Name = "btnAdd2"
        Me.btnAdd2.Size = New System.Drawing.Size(30, 24)
        Me.btnAdd2.Style = CType(6, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnAdd2.Symbol = "" & Global.Microsoft.VisualBasic.ChrW(61520)
        Me.btnAdd2.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAdd2.SymbolSize = 13.0!
        Me.btnAdd2.TabIndex = 5
        Me.btnAdd2.Tag2 = Nothing
        '
        'btnDel2
        '
        Me.btnDel2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDel2.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnDel2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.btnDel2.Location = New System.Drawing.Point(484, 133)
        Me.btnDel2.LockedEdit = False
        Me.btnDel2.Name = "btnDel2"
        Me.btnDel2.Size = New System.Drawing.Size(30, 24)
        Me.btnDel2.Style = CType(6, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnDel2.Symbol = "" & Global.Microsoft.VisualBasic.ChrW(61513)
        Me.btnDel2.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnDel2.SymbolSize = 13.0!
        Me.btnDel2.TabIndex = 7
        Me.btnDel2.Tag2 = Nothing
        '
        'btnDel1
        '
        Me.btnDel1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDel1.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnDel1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.btnDel1.Location = New System.Drawing.Point(484, 103)
        Me.btnDel1.LockedEdit = False
        Me.btnDel1.Name = "btnDel1"
        Me.btnDel1.Size = New System.Drawing.Size(30, 24)
        Me.btnDel1.Style = CType(6, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnDel1.Symbol = "" & Global.Microsoft.VisualBasic.ChrW(61514)
        Me.btnDel1.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnDel1.SymbolSize = 13.0!
        Me.btnDel1.TabIndex = 6
        Me.btnDel1.Tag2 = Nothing
        '
        'RM_frmGiftObj
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(999, 554)
        Me.Controls.Add(Me.btnDel2)
        Me.Controls.Add(Me.btnDel1)
        Me.Controls.Add(Me.btnAdd2)
        Me.Controls.Add(Me.btnAdd1)
        Me.Controls.Add(Me.JS_Panel2)
        Me.Controls.Add(Me.JS_Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RM_frmGiftObj"
        Me.Text = "Chọn Khách hàng"
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.dgvObj1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_Panel2.ResumeLayout(False)
        CType(Me.dgvObj2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_Panel2 As Cyvotor.Libs.JS_Panel
    Friend WithEvents dgvObj1 As Cyvotor.Libs.JS_GridX
    Friend WithEvents dgvObj2 As Cyvotor.Libs.JS_GridX
    Friend WithEvents btnAdd1 As Cyvotor.Libs.JS_Button
    Friend WithEvents btnAdd2 As Cyvotor.Libs.JS_Button
    Friend WithEvents btnDel2 As Cyvotor.Libs.JS_Button
    Friend WithEvents btnDel1 As Cyvotor.Libs.JS_Button
End Class
