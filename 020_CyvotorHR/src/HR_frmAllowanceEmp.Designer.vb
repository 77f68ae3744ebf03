<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HR_frmAllowanceEmp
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
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HR_frmAllowanceEmp))
        DataGridViewCellStyle1 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvList = New Cyvotor.Libs.JS_Grid()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dgvSelected = New Cyvotor.Libs.JS_Grid()
        Me.btnRemoveAll = New Cyvotor.Libs.JS_Button()
        Me.btnRemove = New Cyvotor.Libs.JS_Button()
        Me.btnAddAll = New Cyvotor.Libs.JS_Button()
        Me.btnAdd = New Cyvotor.Libs.JS_Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.JS_Fillter1 = New Cyvotor.Libs.JS_Fillter()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtAllowanceName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.JS_Fillter1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Linen
        Me.dgvList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvList.AutoColumnsName = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvList.ControlAutoShow = True
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvList.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvList.IsFindAuto = True
        Me.dgvList.IsHideZero = False
        Me.dgvList.IsMenu = True
        Me.dgvList.IsShow = False
        Me.dgvList.IsUsedID = False
        Me.dgvList.Location = New System.Drawing.Point(0, 24)
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.Size = New System.Drawing.Size(366, 501)
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvList.TabIndex = 1
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddEnable = True
        Me.JS_ActionBar1.AddImage = CType(resources.GetObject("JS_ActionBar1.AddImage"), System.Drawing.Image)
        Me.JS_ActionBar1.AddText = "&Chọn"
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
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Left
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Right
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 533)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(764, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 8
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label3.Location = New System.Drawing.Point(3, 528)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(764, 5)
        Me.Label3.TabIndex = 7
        '
        'dgvSelected
        '
        Me.dgvSelected.AllowUserToAddRows = False
        Me.dgvSelected.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Linen
        Me.dgvSelected.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvSelected.AutoColumnsName = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvSelected.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvSelected.ControlAutoShow = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSelected.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvSelected.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSelected.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.None
        Me.dgvSelected.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvSelected.IsFindAuto = True
        Me.dgvSelected.IsHideZero = False
        Me.dgvSelected.IsMenu = True
        Me.dgvSelected.IsShow = False
        Me.dgvSelected.IsUsedID = False
        Me.dgvSelected.Location = New System.Drawing.Point(0, 24)
        Me.dgvSelected.LockedEdit = False
        Me.dgvSelected.Name = "dgvSelected"
        Me.dgvSelected.ShowRowNumber = True
        Me.dgvSelected.Size = New System.Drawing.Size(366, 501)
        Me.dgvSelected.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvSelected.TabIndex = 0
        '
        'btnRemoveAll
        '
        Me.btnRemoveAll.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRemoveAll.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnRemoveAll.Location = New System.Drawing.Point(375, 295)
        Me.btnRemoveAll.LockedEdit = True
        Me.btnRemoveAll.Name = "btnRemoveAll"
        Me.btnRemoveAll.Size = New System.Drawing.Size(20, 20)
        Me.btnRemoveAll.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnRemoveAll.Symbol = ChrW(&HF048)
        Me.btnRemoveAll.SymbolSize = 12.0!
        Me.btnRemoveAll.TabIndex = 6
        Me.btnRemoveAll.Tag2 = Nothing
        '
        'btnRemove
        '
        Me.btnRemove.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRemove.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnRemove.Location = New System.Drawing.Point(375, 269)
        Me.btnRemove.LockedEdit = True
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(20, 20)
        Me.btnRemove.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnRemove.Symbol = ChrW(&HF0D9)
        Me.btnRemove.SymbolSize = 15.0!
        Me.btnRemove.TabIndex = 5
        Me.btnRemove.Tag2 = Nothing
        '
        'btnAddAll
        '
        Me.btnAddAll.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAddAll.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnAddAll.Location = New System.Drawing.Point(375, 243)
        Me.btnAddAll.LockedEdit = True
        Me.btnAddAll.Name = "btnAddAll"
        Me.btnAddAll.Size = New System.Drawing.Size(20, 20)
        Me.btnAddAll.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnAddAll.Symbol = ChrW(&HF051)
        Me.btnAddAll.SymbolSize = 12.0!
        Me.btnAddAll.TabIndex = 4
        Me.btnAddAll.Tag2 = Nothing
        '
        'btnAdd
        '
        Me.btnAdd.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAdd.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.btnAdd.Location = New System.Drawing.Point(375, 217)
        Me.btnAdd.LockedEdit = True
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(20, 20)
        Me.btnAdd.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btnAdd.Symbol = ChrW(&HF0DA)
        Me.btnAdd.SymbolSize = 15.0!
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Tag2 = Nothing
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvList)
        Me.Panel1.Controls.Add(Me.JS_Fillter1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(366, 525)
        Me.Panel1.TabIndex = 2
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
        Me.JS_Fillter1.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.None
        Me.JS_Fillter1.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.JS_Fillter1.IsFillter = False
        Me.JS_Fillter1.IsFindAuto = True
        Me.JS_Fillter1.IsHideZero = False
        Me.JS_Fillter1.IsMenu = False
        Me.JS_Fillter1.IsShow = False
        Me.JS_Fillter1.IsUsedID = True
        Me.JS_Fillter1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Fillter1.LockedEdit = False
        Me.JS_Fillter1.MultiSelect = False
        Me.JS_Fillter1.Name = "JS_Fillter1"
        Me.JS_Fillter1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.JS_Fillter1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.JS_Fillter1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.JS_Fillter1.ShowRowNumber = False
        Me.JS_Fillter1.Size = New System.Drawing.Size(366, 24)
        Me.JS_Fillter1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.JS_Fillter1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.dgvSelected)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(401, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(366, 525)
        Me.Panel2.TabIndex = 9
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtAllowanceName)
        Me.Panel3.Controls.Add(Me.JS_Label1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(366, 24)
        Me.Panel3.TabIndex = 1
        '
        'txtAllowanceName
        '
        Me.txtAllowanceName.BackColor = System.Drawing.SystemColors.Window
        Me.txtAllowanceName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtAllowanceName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceName.Border.Class = "TextBoxBorder"
        Me.txtAllowanceName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAllowanceName.FocusHighlightEnabled = True
        Me.txtAllowanceName.IsASCII = False
        Me.txtAllowanceName.Location = New System.Drawing.Point(77, 0)
        Me.txtAllowanceName.LockedEdit = False
        Me.txtAllowanceName.Name = "txtAllowanceName"
        Me.txtAllowanceName.PreventEnterBeep = True
        Me.txtAllowanceName.ReadOnly = True
        Me.txtAllowanceName.Size = New System.Drawing.Size(289, 20)
        Me.txtAllowanceName.TabIndex = 1
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(75, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Phụ cấp:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'HR_frmAllowanceEmp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(770, 562)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnRemoveAll)
        Me.Controls.Add(Me.btnAddAll)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Controls.Add(Me.btnRemove)
        Me.KeyPreview = True
        Me.Name = "HR_frmAllowanceEmp"
        Me.Text = "Nhân viên hưởng phụ cấp"
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvSelected, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.JS_Fillter1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvList As Cyvotor.Libs.JS_Grid
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dgvSelected As Cyvotor.Libs.JS_Grid
    Friend WithEvents btnRemoveAll As Cyvotor.Libs.JS_Button
    Friend WithEvents btnRemove As Cyvotor.Libs.JS_Button
    Friend WithEvents btnAddAll As Cyvotor.Libs.JS_Button
    Friend WithEvents btnAdd As Cyvotor.Libs.JS_Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_Fillter1 As Cyvotor.Libs.JS_Fillter
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtAllowanceName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label

End Class
