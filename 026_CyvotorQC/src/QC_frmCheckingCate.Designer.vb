<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QC_frmCheckingCate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QC_frmCheckingCate))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.txtCateName2 = New Cyvotor.Libs.JS_TextBox
        Me.chkIsLocked = New Cyvotor.Libs.JS_CheckBox
        Me.txtCateName1 = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label
        Me.txtCateID = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dgvList = New Cyvotor.Libs.JS_GridX
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label
        Me.chkIsCalcPer = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsDebt = New Cyvotor.Libs.JS_CheckBox
        Me.JS_Panel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.chkIsDebt)
        Me.JS_Panel1.Controls.Add(Me.chkIsCalcPer)
        Me.JS_Panel1.Controls.Add(Me.txtCateName2)
        Me.JS_Panel1.Controls.Add(Me.chkIsLocked)
        Me.JS_Panel1.Controls.Add(Me.txtCateName1)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtCateID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(596, 85)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'txtCateName2
        '
        Me.txtCateName2.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtCateName2.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCateName2.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtCateName2.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCateName2.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCateName2.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCateName2.Border.Class = "TextBoxBorder"
        Me.txtCateName2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCateName2.FocusHighlightEnabled = True
        Me.txtCateName2.IsASCII = False
        Me.txtCateName2.Location = New System.Drawing.Point(104, 54)
        Me.txtCateName2.LockedEdit = True
        Me.txtCateName2.MaxLength = 100
        Me.txtCateName2.Name = "txtCateName2"
        Me.txtCateName2.PreventEnterBeep = True
        Me.txtCateName2.Size = New System.Drawing.Size(481, 20)
        Me.txtCateName2.TabIndex = 7
        '
        'chkIsLocked
        '
        Me.chkIsLocked.AutoSize = True
        Me.chkIsLocked.Location = New System.Drawing.Point(534, 11)
        Me.chkIsLocked.LockedEdit = True
        Me.chkIsLocked.Name = "chkIsLocked"
        Me.chkIsLocked.Size = New System.Drawing.Size(51, 18)
        Me.chkIsLocked.TabIndex = 4
        Me.chkIsLocked.TabStop = False
        Me.chkIsLocked.Text = "Khóa"
        Me.chkIsLocked.UseVisualStyleBackColor = True
        '
        'txtCateName1
        '
        Me.txtCateName1.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtCateName1.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCateName1.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtCateName1.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCateName1.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCateName1.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCateName1.Border.Class = "TextBoxBorder"
        Me.txtCateName1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCateName1.FocusHighlightEnabled = True
        Me.txtCateName1.IsASCII = False
        Me.txtCateName1.Location = New System.Drawing.Point(104, 32)
        Me.txtCateName1.LockedEdit = True
        Me.txtCateName1.MaxLength = 100
        Me.txtCateName1.Name = "txtCateName1"
        Me.txtCateName1.PreventEnterBeep = True
        Me.txtCateName1.Size = New System.Drawing.Size(481, 20)
        Me.txtCateName1.TabIndex = 6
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
        Me.JS_Label2.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 5
        Me.JS_Label2.Text = "Tên phân loại:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'txtCateID
        '
        Me.txtCateID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtCateID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCateID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtCateID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCateID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCateID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCateID.Border.Class = "TextBoxBorder"
        Me.txtCateID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCateID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCateID.FocusHighlightEnabled = True
        Me.txtCateID.IsASCII = True
        Me.txtCateID.Location = New System.Drawing.Point(104, 10)
        Me.txtCateID.LockedEdit = True
        Me.txtCateID.MaxLength = 10
        Me.txtCateID.Name = "txtCateID"
        Me.txtCateID.PreventEnterBeep = True
        Me.txtCateID.Size = New System.Drawing.Size(120, 20)
        Me.txtCateID.TabIndex = 1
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
        Me.JS_Label1.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Mã phân loại:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddEnable = True
        Me.JS_ActionBar1.AddImage = CType(resources.GetObject("JS_ActionBar1.AddImage"), System.Drawing.Image)
        Me.JS_ActionBar1.AddText = "&Thêm"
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
        Me.JS_ActionBar1.DelVisible = True
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 90)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = True
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(596, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 2
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvList)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 121)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(596, 231)
        Me.Panel1.TabIndex = 4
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
        Me.dgvList.EnabledTop = True
        Me.dgvList.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.None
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
        Me.dgvList.Location = New System.Drawing.Point(90, 92)
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.Size = New System.Drawing.Size(188, 88)
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvList.SQLException = ""
        Me.dgvList.SQLNoRow = ""
        Me.dgvList.SQLOrder = ""
        Me.dgvList.SQLResult = ""
        Me.dgvList.SQLSelect = ""
        Me.dgvList.SQLWhere = ""
        Me.dgvList.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Controls.Add(Me.JS_Label5)
        Me.Panel2.Controls.Add(Me.JS_ActionBar1)
        Me.Panel2.Controls.Add(Me.JS_Label4)
        Me.Panel2.Controls.Add(Me.JS_Panel1)
        Me.Panel2.Location = New System.Drawing.Point(93, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(596, 352)
        Me.Panel2.TabIndex = 0
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label5.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(0, 116)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(596, 5)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 3
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(0, 85)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(596, 5)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 1
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'chkIsCalcPer
        '
        Me.chkIsCalcPer.AutoSize = True
        Me.chkIsCalcPer.Location = New System.Drawing.Point(230, 11)
        Me.chkIsCalcPer.LockedEdit = True
        Me.chkIsCalcPer.Name = "chkIsCalcPer"
        Me.chkIsCalcPer.Size = New System.Drawing.Size(191, 18)
        Me.chkIsCalcPer.TabIndex = 2
        Me.chkIsCalcPer.TabStop = False
        Me.chkIsCalcPer.Text = "Tính Số sản phẩm lỗi theo tỉ lệ mẫu"
        Me.chkIsCalcPer.UseVisualStyleBackColor = True
        '
        'chkIsDebt
        '
        Me.chkIsDebt.AutoSize = True
        Me.chkIsDebt.Location = New System.Drawing.Point(427, 11)
        Me.chkIsDebt.LockedEdit = True
        Me.chkIsDebt.Name = "chkIsDebt"
        Me.chkIsDebt.Size = New System.Drawing.Size(89, 18)
        Me.chkIsDebt.TabIndex = 3
        Me.chkIsDebt.TabStop = False
        Me.chkIsDebt.Text = "Tính công nợ"
        Me.chkIsDebt.UseVisualStyleBackColor = True
        '
        'QC_frmCheckingCate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(762, 361)
        Me.Controls.Add(Me.Panel2)
        Me.KeyPreview = True
        Me.Name = "QC_frmCheckingCate"
        Me.Status = CType(3, Byte)
        Me.Text = "Phân loại Kiểm tra"
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtCateID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents chkIsLocked As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents txtCateName1 As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dgvList As Cyvotor.Libs.JS_GridX
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtCateName2 As Cyvotor.Libs.JS_TextBox
    Friend WithEvents chkIsDebt As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsCalcPer As Cyvotor.Libs.JS_CheckBox
End Class
