<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FM_frmMaintenanceResultJob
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.chk = New Cyvotor.Libs.JS_CheckBox()
        Me.btnData = New Cyvotor.Libs.JS_Button()
        Me.txtDetailName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.txtDetailID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgvList = New Cyvotor.Libs.JS_Grid()
        Me.JS_GridBar1 = New Cyvotor.Libs.JS_GridBar()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.chk)
        Me.JS_Panel1.Controls.Add(Me.btnData)
        Me.JS_Panel1.Controls.Add(Me.txtDetailName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtDetailID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(3, 3)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(863, 67)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'chk
        '
        Me.chk.AutoSize = True
        Me.chk.Location = New System.Drawing.Point(630, 37)
        Me.chk.LockedEdit = True
        Me.chk.Name = "chk"
        Me.chk.Size = New System.Drawing.Size(15, 14)
        Me.chk.TabIndex = 9
        Me.chk.TabStop = False
        Me.chk.UseVisualStyleBackColor = True
        '
        'btnData
        '
        Me.btnData.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnData.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnData.Location = New System.Drawing.Point(549, 34)
        Me.btnData.LockedEdit = True
        Me.btnData.Name = "btnData"
        Me.btnData.Size = New System.Drawing.Size(75, 20)
        Me.btnData.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnData.TabIndex = 8
        Me.btnData.Tag2 = Nothing
        Me.btnData.Text = "Đọc dữ liệu"
        '
        'txtDetailName
        '
        Me.txtDetailName.BackColor = System.Drawing.SystemColors.Window
        Me.txtDetailName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDetailName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDetailName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDetailName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDetailName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDetailName.Border.Class = "TextBoxBorder"
        Me.txtDetailName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDetailName.Enabled = False
        Me.txtDetailName.FocusHighlightEnabled = True
        Me.txtDetailName.IsASCII = False
        Me.txtDetailName.Location = New System.Drawing.Point(96, 34)
        Me.txtDetailName.LockedEdit = False
        Me.txtDetailName.MaxLength = 100
        Me.txtDetailName.Name = "txtDetailName"
        Me.txtDetailName.PreventEnterBeep = True
        Me.txtDetailName.Size = New System.Drawing.Size(446, 20)
        Me.txtDetailName.TabIndex = 7
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(12, 34)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 6
        Me.JS_Label2.Text = "Tên hạn mục:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'txtDetailID
        '
        Me.txtDetailID.BackColor = System.Drawing.SystemColors.Window
        Me.txtDetailID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDetailID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDetailID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDetailID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDetailID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDetailID.Border.Class = "TextBoxBorder"
        Me.txtDetailID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDetailID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDetailID.Enabled = False
        Me.txtDetailID.FocusHighlightEnabled = True
        Me.txtDetailID.IsASCII = True
        Me.txtDetailID.Location = New System.Drawing.Point(96, 12)
        Me.txtDetailID.LockedEdit = False
        Me.txtDetailID.MaxLength = 10
        Me.txtDetailID.Name = "txtDetailID"
        Me.txtDetailID.PreventEnterBeep = True
        Me.txtDetailID.Size = New System.Drawing.Size(100, 20)
        Me.txtDetailID.TabIndex = 5
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(12, 12)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(82, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 4
        Me.JS_Label1.Text = "Mã hạn mục:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(3, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(863, 5)
        Me.Label1.TabIndex = 1
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddEnable = True
        Me.JS_ActionBar1.AddImage = My.Resources.Resources.Excel
        Me.JS_ActionBar1.AddText = "&Excel"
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
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 75)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(863, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 2
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(3, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(863, 5)
        Me.Label2.TabIndex = 3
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
        Me.dgvList.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
        Me.dgvList.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvList.IsFindAuto = True
        Me.dgvList.IsHideZero = True
        Me.dgvList.IsMenu = True
        Me.dgvList.IsShow = False
        Me.dgvList.IsUsedID = False
        Me.dgvList.Location = New System.Drawing.Point(3, 106)
        Me.dgvList.LockedEdit = True
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.Size = New System.Drawing.Size(833, 426)
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvList.TabIndex = 4
        '
        'JS_GridBar1
        '
        Me.JS_GridBar1.AddEnabled = True
        Me.JS_GridBar1.AddTooltip = "Tách dòng"
        Me.JS_GridBar1.AddVisible = True
        Me.JS_GridBar1.BackColor = System.Drawing.Color.Transparent
        Me.JS_GridBar1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GridBar1.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_GridBar1.Copy1Enabled = True
        Me.JS_GridBar1.Copy1Tooltip = ""
        Me.JS_GridBar1.Copy1Visible = False
        Me.JS_GridBar1.Copy2Enabled = True
        Me.JS_GridBar1.Copy2Tooltip = ""
        Me.JS_GridBar1.Copy2Visible = False
        Me.JS_GridBar1.Data = Nothing
        Me.JS_GridBar1.DataGrid = Nothing
        Me.JS_GridBar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.JS_GridBar1.DownEnabled = True
        Me.JS_GridBar1.DownTooltip = "Dời dòng xuống dưới"
        Me.JS_GridBar1.DownVisible = True
        Me.JS_GridBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JS_GridBar1.Location = New System.Drawing.Point(836, 106)
        Me.JS_GridBar1.Name = "JS_GridBar1"
        Me.JS_GridBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_GridBar1.PKID = "RowID"
        Me.JS_GridBar1.RemoveEnabled = True
        Me.JS_GridBar1.RemoveTooltip = "Xóa dòng"
        Me.JS_GridBar1.RemoveVisible = True
        Me.JS_GridBar1.Size = New System.Drawing.Size(30, 426)
        Me.JS_GridBar1.TabIndex = 6
        Me.JS_GridBar1.UpEnabled = True
        Me.JS_GridBar1.UpTooltip = "Di chuyển dòng lên trên"
        Me.JS_GridBar1.UpVisible = True
        Me.JS_GridBar1.Value = CType(0, Byte)
        '
        'FM_frmMaintenanceResultJob
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(869, 535)
        Me.Controls.Add(Me.dgvList)
        Me.Controls.Add(Me.JS_GridBar1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_Panel1)
        Me.KeyPreview = True
        Me.Name = "FM_frmMaintenanceResultJob"
        Me.Text = "Chi tiết công việc đã bảo trì"
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgvList As Cyvotor.Libs.JS_Grid
    Friend WithEvents txtDetailName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDetailID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnData As Cyvotor.Libs.JS_Button
    Friend WithEvents chk As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents JS_GridBar1 As Cyvotor.Libs.JS_GridBar
End Class
