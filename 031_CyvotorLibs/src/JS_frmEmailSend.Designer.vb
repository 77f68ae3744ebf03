<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JS_frmEmailSend
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents JS_ActionBar1 As JS_ActionBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SuperTabControl1 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem2 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents dgvAttach As Cyvotor.Libs.JS_Grid
    Friend WithEvents btnBrowse As Cyvotor.Libs.JS_Button
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtSubject As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtBody As Cyvotor.Libs.JS_TextBox
    Friend WithEvents dgvEmail As Cyvotor.Libs.JS_Grid
#End Region
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()> private  Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(JS_frmEmailSend))
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
    Me.Label1 = New System.Windows.Forms.Label
    Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl
    Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel
    Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
    Me.txtBody = New Cyvotor.Libs.JS_TextBox
    Me.dgvAttach = New Cyvotor.Libs.JS_Grid
    Me.btnBrowse = New Cyvotor.Libs.JS_Button
    Me.JS_Label2 = New Cyvotor.Libs.JS_Label
    Me.JS_Label1 = New Cyvotor.Libs.JS_Label
    Me.txtSubject = New Cyvotor.Libs.JS_TextBox
    Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem
    Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel
    Me.dgvEmail = New Cyvotor.Libs.JS_Grid
    Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem
    CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuperTabControl1.SuspendLayout()
    Me.SuperTabControlPanel1.SuspendLayout()
    Me.JS_Panel1.SuspendLayout()
    CType(Me.dgvAttach, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuperTabControlPanel2.SuspendLayout()
    CType(Me.dgvEmail, System.ComponentModel.ISupportInitialize).BeginInit()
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
    Me.JS_ActionBar1.EditText = "&Gửi"
    Me.JS_ActionBar1.EditVisible = True
    Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
    Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
    Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
    Me.JS_ActionBar1.iPri = 0
    Me.JS_ActionBar1.IsLockControl = True
    Me.JS_ActionBar1.IsPrintBar = False
    Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 377)
    Me.JS_ActionBar1.Name = "JS_ActionBar1"
    Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
    Me.JS_ActionBar1.PrintAutoExpandOnClick = False
    Me.JS_ActionBar1.PrintEnable = True
    Me.JS_ActionBar1.PrintText = "Xem/&In"
    Me.JS_ActionBar1.PrintVisible = False
    Me.JS_ActionBar1.SaveEnable = True
    Me.JS_ActionBar1.SaveText = "&Lưu"
    Me.JS_ActionBar1.SaveVisible = False
    Me.JS_ActionBar1.Size = New System.Drawing.Size(649, 26)
    Me.JS_ActionBar1.Status = 3
    Me.JS_ActionBar1.TabIndex = 2
    Me.JS_ActionBar1.UndoEnable = True
    Me.JS_ActionBar1.UndoText = "&Khôi Phục"
    Me.JS_ActionBar1.UndoVisible = False
    Me.JS_ActionBar1.Value = 0
    '
    'Label1
    '
    Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Label1.Location = New System.Drawing.Point(3, 372)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(649, 5)
    Me.Label1.TabIndex = 1
    '
    'SuperTabControl1
    '
    '
    '
    '
    Me.SuperTabControl1.ControlBox.CloseBox.Name = ""
    '
    '
    '
    Me.SuperTabControl1.ControlBox.MenuBox.Name = ""
    Me.SuperTabControl1.ControlBox.Name = ""
    Me.SuperTabControl1.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl1.ControlBox.MenuBox, Me.SuperTabControl1.ControlBox.CloseBox})
    Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel2)
    Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel1)
    Me.SuperTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SuperTabControl1.Location = New System.Drawing.Point(3, 3)
    Me.SuperTabControl1.Name = "SuperTabControl1"
    Me.SuperTabControl1.ReorderTabsEnabled = True
    Me.SuperTabControl1.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
    Me.SuperTabControl1.SelectedTabIndex = 0
    Me.SuperTabControl1.Size = New System.Drawing.Size(649, 369)
    Me.SuperTabControl1.TabFont = CType(New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte)), System.Drawing.Font)
    Me.SuperTabControl1.TabIndex = 0
    Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2})
    Me.SuperTabControl1.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
    '
    'SuperTabControlPanel1
    '
    Me.SuperTabControlPanel1.Controls.Add(Me.JS_Panel1)
    Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 23)
    Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
    Me.SuperTabControlPanel1.Size = New System.Drawing.Size(649, 346)
    Me.SuperTabControlPanel1.TabIndex = 1
    Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
    '
    'JS_Panel1
    '
    Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
    Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
    Me.JS_Panel1.Controls.Add(Me.txtBody)
    Me.JS_Panel1.Controls.Add(Me.dgvAttach)
    Me.JS_Panel1.Controls.Add(Me.btnBrowse)
    Me.JS_Panel1.Controls.Add(Me.JS_Label2)
    Me.JS_Panel1.Controls.Add(Me.JS_Label1)
    Me.JS_Panel1.Controls.Add(Me.txtSubject)
    Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
    Me.JS_Panel1.Name = "JS_Panel1"
    Me.JS_Panel1.Size = New System.Drawing.Size(649, 346)
    Me.JS_Panel1.TabIndex = 0
    Me.JS_Panel1.Value = 0
    '
    'txtBody
    '
    Me.txtBody.AcceptsReturn = True
    Me.txtBody.AcceptsTab = True
    Me.txtBody.AutoSelectAll = True
    Me.txtBody.BackColor = System.Drawing.SystemColors.Window
    '
    '
    '
    Me.txtBody.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
    Me.txtBody.Border.BorderColor = System.Drawing.Color.SteelBlue
    Me.txtBody.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
    Me.txtBody.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
    Me.txtBody.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
    Me.txtBody.Border.Class = "TextBoxBorder"
    Me.txtBody.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.txtBody.FocusHighlightEnabled = True
    Me.txtBody.IsASCII = False
    Me.txtBody.Location = New System.Drawing.Point(84, 33)
    Me.txtBody.LockedEdit = False
    Me.txtBody.MaxLength = 1000
    Me.txtBody.Multiline = True
    Me.txtBody.Name = "txtBody"
    Me.txtBody.PreventEnterBeep = True
    Me.txtBody.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.txtBody.Size = New System.Drawing.Size(553, 213)
    Me.txtBody.TabIndex = 3
    '
    'dgvAttach
    '
    Me.dgvAttach.AllowUserToAddRows = False
    Me.dgvAttach.AllowUserToDeleteRows = False
    DataGridViewCellStyle1.BackColor = System.Drawing.Color.Linen
    Me.dgvAttach.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
    Me.dgvAttach.AutoColumnsName = True
    DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
    DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.dgvAttach.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
    Me.dgvAttach.ControlAutoShow = True
    DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
    DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.dgvAttach.DefaultCellStyle = DataGridViewCellStyle3
    Me.dgvAttach.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
    Me.dgvAttach.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
    Me.dgvAttach.IsFindAuto = True
    Me.dgvAttach.IsHideZero = False
    Me.dgvAttach.IsMenu = True
    Me.dgvAttach.IsShow = False
    Me.dgvAttach.IsUsedID = False
    Me.dgvAttach.Location = New System.Drawing.Point(84, 252)
    Me.dgvAttach.LockedEdit = False
    Me.dgvAttach.Name = "dgvAttach"
    Me.dgvAttach.ShowRowNumber = True
    Me.dgvAttach.Size = New System.Drawing.Size(553, 84)
    Me.dgvAttach.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.dgvAttach.TabIndex = 5
    '
    'btnBrowse
    '
    Me.btnBrowse.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
    Me.btnBrowse.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
    Me.btnBrowse.Location = New System.Drawing.Point(12, 252)
    Me.btnBrowse.LockedEdit = False
    Me.btnBrowse.Name = "btnBrowse"
    Me.btnBrowse.Size = New System.Drawing.Size(70, 20)
    Me.btnBrowse.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
    Me.btnBrowse.Symbol = ChrW(&HF0C6)
    Me.btnBrowse.SymbolSize = 12.0!
    Me.btnBrowse.TabIndex = 4
    Me.btnBrowse.Tag2 = Nothing
    Me.btnBrowse.Text = "Đính kèm"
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
    Me.JS_Label2.Size = New System.Drawing.Size(70, 20)
    Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
    Me.JS_Label2.TabIndex = 2
    Me.JS_Label2.Text = "Nội dung:"
    Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.JS_Label2.UseGradient = False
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
    Me.JS_Label1.Size = New System.Drawing.Size(70, 20)
    Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
    Me.JS_Label1.TabIndex = 0
    Me.JS_Label1.Text = "Chủ đề:"
    Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.JS_Label1.UseGradient = False
    '
    'txtSubject
    '
    Me.txtSubject.BackColor = System.Drawing.SystemColors.Window
    '
    '
    '
    Me.txtSubject.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
    Me.txtSubject.Border.BorderColor = System.Drawing.Color.SteelBlue
    Me.txtSubject.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
    Me.txtSubject.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
    Me.txtSubject.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
    Me.txtSubject.Border.Class = "TextBoxBorder"
    Me.txtSubject.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.txtSubject.FocusHighlightEnabled = True
    Me.txtSubject.IsASCII = False
    Me.txtSubject.Location = New System.Drawing.Point(84, 10)
    Me.txtSubject.LockedEdit = False
    Me.txtSubject.Name = "txtSubject"
    Me.txtSubject.PreventEnterBeep = True
    Me.txtSubject.Size = New System.Drawing.Size(553, 20)
    Me.txtSubject.TabIndex = 1
    '
    'SuperTabItem1
    '
    Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
    Me.SuperTabItem1.GlobalItem = False
    Me.SuperTabItem1.Name = "SuperTabItem1"
    Me.SuperTabItem1.Text = "Nội dung Email"
    '
    'SuperTabControlPanel2
    '
    Me.SuperTabControlPanel2.Controls.Add(Me.dgvEmail)
    Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 23)
    Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
    Me.SuperTabControlPanel2.Size = New System.Drawing.Size(649, 346)
    Me.SuperTabControlPanel2.TabIndex = 0
    Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
    '
    'dgvEmail
    '
    Me.dgvEmail.AllowUserToAddRows = False
    Me.dgvEmail.AllowUserToDeleteRows = False
    DataGridViewCellStyle4.BackColor = System.Drawing.Color.Linen
    Me.dgvEmail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
    Me.dgvEmail.AutoColumnsName = True
    DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
    DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.dgvEmail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
    Me.dgvEmail.ControlAutoShow = True
    DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
    DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.dgvEmail.DefaultCellStyle = DataGridViewCellStyle6
    Me.dgvEmail.Dock = System.Windows.Forms.DockStyle.Fill
    Me.dgvEmail.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
    Me.dgvEmail.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
    Me.dgvEmail.IsFindAuto = True
    Me.dgvEmail.IsHideZero = False
    Me.dgvEmail.IsMenu = True
    Me.dgvEmail.IsShow = False
    Me.dgvEmail.IsUsedID = False
    Me.dgvEmail.Location = New System.Drawing.Point(0, 0)
    Me.dgvEmail.LockedEdit = False
    Me.dgvEmail.Name = "dgvEmail"
    Me.dgvEmail.ShowRowNumber = True
    Me.dgvEmail.Size = New System.Drawing.Size(649, 346)
    Me.dgvEmail.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.dgvEmail.TabIndex = 0
    '
    'SuperTabItem2
    '
    Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
    Me.SuperTabItem2.GlobalItem = False
    Me.SuperTabItem2.Name = "SuperTabItem2"
    Me.SuperTabItem2.Text = "Người nhận"
    '
    'JS_frmEmailSend
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(655, 406)
    Me.Controls.Add(Me.SuperTabControl1)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.JS_ActionBar1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.KeyPreview = True
    Me.Name = "JS_frmEmailSend"
    Me.Text = "Gửi email"
    CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SuperTabControl1.ResumeLayout(False)
    Me.SuperTabControlPanel1.ResumeLayout(False)
    Me.JS_Panel1.ResumeLayout(False)
    CType(Me.dgvAttach, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SuperTabControlPanel2.ResumeLayout(False)
    CType(Me.dgvEmail, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

End Class
