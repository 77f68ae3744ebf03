Imports Cyvotor.Libs

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IV_frmInventoryLOT
    Inherits JS_Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IV_frmInventoryLOT))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.ProgressBarX1 = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.JS_iData1 = New Cyvotor.Libs.JS_iData()
        Me.JS_GroupBox1 = New Cyvotor.Libs.JS_GroupBox()
        Me.chkIsAcct = New Cyvotor.Libs.JS_CheckBox()
        Me.cmbOffAcctID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.chkIsEmpty = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsDelEmpty = New Cyvotor.Libs.JS_CheckBox()
        Me.nudCount = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.JS_Option21 = New Cyvotor.Libs.JS_Option2()
        Me.AP_PeriodDate1 = New Cyvotor.ALL.AP_PeriodDate()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        Me.JS_GroupBox1.SuspendLayout()
        CType(Me.nudCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.JS_Panel1)
        Me.Panel1.Controls.Add(Me.JS_iData1)
        Me.Panel1.Controls.Add(Me.JS_GroupBox1)
        Me.Panel1.Controls.Add(Me.JS_Option21)
        Me.Panel1.Controls.Add(Me.AP_PeriodDate1)
        Me.Panel1.Location = New System.Drawing.Point(72, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(506, 295)
        Me.Panel1.TabIndex = 0
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddEnable = True
        Me.JS_ActionBar1.AddImage = CType(resources.GetObject("JS_ActionBar1.AddImage"), System.Drawing.Image)
        Me.JS_ActionBar1.AddText = "&Thực hiện"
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
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = False
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Left
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Right
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 269)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = False
        Me.JS_ActionBar1.Size = New System.Drawing.Size(506, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 5
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 264)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(506, 5)
        Me.Label1.TabIndex = 7
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.ProgressBarX1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 230)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(506, 34)
        Me.JS_Panel1.TabIndex = 6
        Me.JS_Panel1.Value = 0
        '
        'ProgressBarX1
        '
        Me.ProgressBarX1.Anchor = System.Windows.Forms.AnchorStyles.Top
        '
        '
        '
        Me.ProgressBarX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ProgressBarX1.ForeColor = System.Drawing.Color.Blue
        Me.ProgressBarX1.Location = New System.Drawing.Point(18, 5)
        Me.ProgressBarX1.Name = "ProgressBarX1"
        Me.ProgressBarX1.Size = New System.Drawing.Size(472, 24)
        Me.ProgressBarX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.ProgressBarX1.TabIndex = 0
        Me.ProgressBarX1.TextVisible = True
        '
        'JS_iData1
        '
        Me.JS_iData1.BackColor = System.Drawing.Color.Transparent
        Me.JS_iData1.BorderColor = System.Drawing.Color.Teal
        Me.JS_iData1.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.JS_iData1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_iData1.Enable1 = "True"
        Me.JS_iData1.Enable2 = "True"
        Me.JS_iData1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_iData1.Location = New System.Drawing.Point(0, 180)
        Me.JS_iData1.Name = "JS_iData1"
        Me.JS_iData1.Size = New System.Drawing.Size(506, 50)
        Me.JS_iData1.TabIndex = 3
        Me.JS_iData1.Text1 = "Quản trị"
        Me.JS_iData1.Text2 = "Tài chính"
        Me.JS_iData1.TextTitle = "Lớp dữ liệu"
        Me.JS_iData1.Value = 0
        '
        'JS_GroupBox1
        '
        Me.JS_GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox1.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox1.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox1.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.ForwardDiagonal
        Me.JS_GroupBox1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox1.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox1.BorderThickness = 1.0!
        Me.JS_GroupBox1.BorderTitle = False
        Me.JS_GroupBox1.Controls.Add(Me.chkIsAcct)
        Me.JS_GroupBox1.Controls.Add(Me.cmbOffAcctID)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label2)
        Me.JS_GroupBox1.Controls.Add(Me.chkIsEmpty)
        Me.JS_GroupBox1.Controls.Add(Me.chkIsDelEmpty)
        Me.JS_GroupBox1.Controls.Add(Me.nudCount)
        Me.JS_GroupBox1.Controls.Add(Me.JS_Label1)
        Me.JS_GroupBox1.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_GroupBox1.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox1.Location = New System.Drawing.Point(0, 86)
        Me.JS_GroupBox1.Name = "JS_GroupBox1"
        Me.JS_GroupBox1.PaintGroupBox = True
        Me.JS_GroupBox1.RoundCorners = 3
        Me.JS_GroupBox1.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox1.ShadowControl = False
        Me.JS_GroupBox1.ShadowThickness = 3
        Me.JS_GroupBox1.Size = New System.Drawing.Size(506, 94)
        Me.JS_GroupBox1.TabIndex = 2
        Me.JS_GroupBox1.TabStop = False
        Me.JS_GroupBox1.Text = "Tùy chọn"
        Me.JS_GroupBox1.Value = CType(0, Byte)
        '
        'chkIsAcct
        '
        Me.chkIsAcct.AutoSize = True
        Me.chkIsAcct.Location = New System.Drawing.Point(12, 66)
        Me.chkIsAcct.LockedEdit = False
        Me.chkIsAcct.Name = "chkIsAcct"
        Me.chkIsAcct.Size = New System.Drawing.Size(199, 18)
        Me.chkIsAcct.TabIndex = 10
        Me.chkIsAcct.TabStop = False
        Me.chkIsAcct.Text = "Tính giá riêng từng tài khoản tồn kho"
        Me.ToolTip1.SetToolTip(Me.chkIsAcct, "Trong trường hợp 1 mã hàng ở nhiều tài khoản")
        Me.chkIsAcct.UseVisualStyleBackColor = True
        '
        'cmbOffAcctID
        '
        Me.cmbOffAcctID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbOffAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOffAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbOffAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOffAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOffAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbOffAcctID.Border.Class = "TextBoxBorder"
        Me.cmbOffAcctID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbOffAcctID.Cached = Nothing
        Me.cmbOffAcctID.CacheID = Nothing
        Me.cmbOffAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbOffAcctID.ColumnHeadersVisible = True
        Me.cmbOffAcctID.ColumnShow = CType(2, Byte)
        Me.cmbOffAcctID.FillterVisible = False
        Me.cmbOffAcctID.FocusHighlightEnabled = True
        Me.cmbOffAcctID.iAllow = CType(0, Byte)
        Me.cmbOffAcctID.iOption = CType(0, Byte)
        Me.cmbOffAcctID.IsASCII = True
        Me.cmbOffAcctID.IsEmbed = False
        Me.cmbOffAcctID.IsUseSP = False
        Me.cmbOffAcctID.Location = New System.Drawing.Point(404, 19)
        Me.cmbOffAcctID.LockedEdit = False
        Me.cmbOffAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbOffAcctID.Name = "cmbOffAcctID"
        Me.cmbOffAcctID.PreventEnterBeep = True
        Me.cmbOffAcctID.RowHeadersVisible = True
        Me.cmbOffAcctID.SelectedIndex = -1
        Me.cmbOffAcctID.SelectedValue = ""
        Me.cmbOffAcctID.Size = New System.Drawing.Size(90, 20)
        Me.cmbOffAcctID.SQLSearchID = Nothing
        Me.cmbOffAcctID.SQLTableName = ""
        Me.cmbOffAcctID.SQLValueMember = Nothing
        Me.cmbOffAcctID.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cmbOffAcctID, "Tài khoản trung gian điều chỉnh cân kho")
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(285, 19)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(116, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 3
        Me.JS_Label2.Text = "Tài khoản cân/vét kho:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'chkIsEmpty
        '
        Me.chkIsEmpty.AutoSize = True
        Me.chkIsEmpty.Checked = True
        Me.chkIsEmpty.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsEmpty.Location = New System.Drawing.Point(12, 43)
        Me.chkIsEmpty.LockedEdit = False
        Me.chkIsEmpty.Name = "chkIsEmpty"
        Me.chkIsEmpty.Size = New System.Drawing.Size(189, 18)
        Me.chkIsEmpty.TabIndex = 2
        Me.chkIsEmpty.TabStop = False
        Me.chkIsEmpty.Text = "Tự động vét kho sau khi thực hiện"
        Me.ToolTip1.SetToolTip(Me.chkIsEmpty, "Sau khi tính giá BQGQ xong, tự tính và tạo phiếu cân kho (cân đối giá trị 1 mặt h" & _
                "àng nếu ở nhiều kho)")
        Me.chkIsEmpty.UseVisualStyleBackColor = True
        '
        'chkIsDelEmpty
        '
        Me.chkIsDelEmpty.AutoSize = True
        Me.chkIsDelEmpty.Checked = True
        Me.chkIsDelEmpty.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsDelEmpty.Location = New System.Drawing.Point(12, 20)
        Me.chkIsDelEmpty.LockedEdit = False
        Me.chkIsDelEmpty.Name = "chkIsDelEmpty"
        Me.chkIsDelEmpty.Size = New System.Drawing.Size(253, 18)
        Me.chkIsDelEmpty.TabIndex = 0
        Me.chkIsDelEmpty.TabStop = False
        Me.chkIsDelEmpty.Text = "Xóa phiếu cân kho (nếu có) trước khi thực hiện"
        Me.ToolTip1.SetToolTip(Me.chkIsDelEmpty, "Xóa phiếu cân kho, vét kho trước khi tính")
        Me.chkIsDelEmpty.UseVisualStyleBackColor = True
        '
        'nudCount
        '
        Me.nudCount.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudCount.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudCount.FocusColor = System.Drawing.Color.Yellow
        Me.nudCount.Location = New System.Drawing.Point(404, 42)
        Me.nudCount.LockedEdit = False
        Me.nudCount.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudCount.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCount.Name = "nudCount"
        Me.nudCount.Size = New System.Drawing.Size(90, 20)
        Me.nudCount.TabIndex = 9
        Me.nudCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudCount.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudCount, "Chạy giá bao nhiêu lần: Thường thì nên chạy giá khoảng 3 lần (Nếu có nghiệp vụ ch" & _
                "uyển kho hoặc lắp ráp, phân rã)")
        Me.nudCount.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(285, 42)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(116, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 8
        Me.JS_Label1.Text = "Số lần thực hiện:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'JS_Option21
        '
        Me.JS_Option21.BackColor = System.Drawing.Color.Transparent
        Me.JS_Option21.BorderColor = System.Drawing.Color.Teal
        Me.JS_Option21.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.JS_Option21.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Option21.Enable1 = True
        Me.JS_Option21.Enable2 = True
        Me.JS_Option21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_Option21.Location = New System.Drawing.Point(0, 36)
        Me.JS_Option21.Name = "JS_Option21"
        Me.JS_Option21.Size = New System.Drawing.Size(506, 50)
        Me.JS_Option21.TabIndex = 1
        Me.JS_Option21.Text1 = "Tính giá chung cho tất cả chi nhánh"
        Me.JS_Option21.Text2 = "Tính giá riêng theo từng chi nhánh"
        Me.JS_Option21.TextTitle = "Chi nhánh"
        Me.JS_Option21.Value = CType(1, Byte)
        '
        'AP_PeriodDate1
        '
        Me.AP_PeriodDate1.BackColor = System.Drawing.Color.Transparent
        Me.AP_PeriodDate1.BorderColor = System.Drawing.Color.SteelBlue
        Me.AP_PeriodDate1.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.AP_PeriodDate1.Date1 = New Date(2012, 12, 6, 0, 0, 0, 0)
        Me.AP_PeriodDate1.Date1Enabled = False
        Me.AP_PeriodDate1.Date2 = New Date(2012, 12, 6, 0, 0, 0, 0)
        Me.AP_PeriodDate1.Date2Enabled = False
        Me.AP_PeriodDate1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_PeriodDate1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AP_PeriodDate1.IsHRM = False
        Me.AP_PeriodDate1.IsRange = True
        Me.AP_PeriodDate1.Location = New System.Drawing.Point(0, 0)
        Me.AP_PeriodDate1.Name = "AP_PeriodDate1"
        Me.AP_PeriodDate1.PeriodEnabled = True
        Me.AP_PeriodDate1.PeriodTitle = "Kỳ kế toán:"
        Me.AP_PeriodDate1.Size = New System.Drawing.Size(506, 36)
        Me.AP_PeriodDate1.TabIndex = 0
        Me.AP_PeriodDate1.Value = CType(0, Byte)
        '
        'IV_frmInventoryLOT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(646, 433)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "IV_frmInventoryLOT"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "Tính giá BQGQ theo Lô"
        Me.Panel1.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_GroupBox1.ResumeLayout(False)
        Me.JS_GroupBox1.PerformLayout()
        CType(Me.nudCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents AP_PeriodDate1 As Cyvotor.ALL.AP_PeriodDate
    Friend WithEvents JS_iData1 As Cyvotor.Libs.JS_iData
    Friend WithEvents JS_Option21 As Cyvotor.Libs.JS_Option2
    Friend WithEvents JS_GroupBox1 As Cyvotor.Libs.JS_GroupBox
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudCount As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents chkIsEmpty As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsDelEmpty As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents ProgressBarX1 As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmbOffAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsAcct As Cyvotor.Libs.JS_CheckBox
End Class
