<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FR_frmReportAdd
    Inherits Libs.JS_Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_frmReportAdd))
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.txtCZID = New FastReport.DevComponents.DotNetBar.[Controls].TextBoxX()
        Me.nudiOrder = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.txtSQL = New FastReport.DevComponents.DotNetBar.[Controls].TextBoxX()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.txtSubFolder = New FastReport.DevComponents.DotNetBar.[Controls].TextBoxX()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.btnBrowse = New FastReport.DevComponents.DotNetBar.ButtonX()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.txtRemarks = New FastReport.DevComponents.DotNetBar.[Controls].TextBoxX()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.chkIsSource = New FastReport.DevComponents.DotNetBar.[Controls].CheckBoxX()
        Me.txtReportName = New FastReport.DevComponents.DotNetBar.[Controls].TextBoxX()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.txtReportFile = New FastReport.DevComponents.DotNetBar.[Controls].TextBoxX()
        Me.JS_Panel2 = New Cyvotor.Libs.JS_Panel()
        Me.btnClose = New FastReport.DevComponents.DotNetBar.ButtonX()
        Me.btnSave = New FastReport.DevComponents.DotNetBar.ButtonX()
        Me.txtReportID = New FastReport.DevComponents.DotNetBar.[Controls].TextBoxX()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudiOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.txtReportID)
        Me.JS_Panel1.Controls.Add(Me.txtCZID)
        Me.JS_Panel1.Controls.Add(Me.nudiOrder)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.txtSQL)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.txtSubFolder)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.btnBrowse)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.txtRemarks)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.chkIsSource)
        Me.JS_Panel1.Controls.Add(Me.txtReportName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Controls.Add(Me.txtReportFile)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(5, 5)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(558, 303)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'txtCZID
        '
        Me.txtCZID.Border.Class = "TextBoxBorder"
        Me.txtCZID.Border.CornerType = FastReport.DevComponents.DotNetBar.eCornerType.Square
        Me.txtCZID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCZID.FocusHighlightEnabled = True
        Me.txtCZID.Location = New System.Drawing.Point(218, 273)
        Me.txtCZID.Name = "txtCZID"
        Me.txtCZID.Size = New System.Drawing.Size(50, 20)
        Me.txtCZID.TabIndex = 12
        '
        'nudiOrder
        '
        Me.nudiOrder.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiOrder.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiOrder.FocusColor = System.Drawing.Color.Yellow
        Me.nudiOrder.Location = New System.Drawing.Point(320, 273)
        Me.nudiOrder.LockedEdit = False
        Me.nudiOrder.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudiOrder.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiOrder.Name = "nudiOrder"
        Me.nudiOrder.Size = New System.Drawing.Size(50, 20)
        Me.nudiOrder.TabIndex = 14
        Me.nudiOrder.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiOrder.ThousandsSeparator = True
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(274, 273)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(44, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 13
        Me.JS_Label6.Text = "Thứ tự:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'txtSQL
        '
        Me.txtSQL.Border.Class = "TextBoxBorder"
        Me.txtSQL.Border.CornerType = FastReport.DevComponents.DotNetBar.eCornerType.Square
        Me.txtSQL.FocusHighlightEnabled = True
        Me.txtSQL.Location = New System.Drawing.Point(95, 53)
        Me.txtSQL.Multiline = True
        Me.txtSQL.Name = "txtSQL"
        Me.txtSQL.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSQL.Size = New System.Drawing.Size(452, 192)
        Me.txtSQL.TabIndex = 5
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(12, 53)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(81, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 4
        Me.JS_Label5.Text = "Truy vấn:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'txtSubFolder
        '
        Me.txtSubFolder.Border.Class = "TextBoxBorder"
        Me.txtSubFolder.Border.CornerType = FastReport.DevComponents.DotNetBar.eCornerType.Square
        Me.txtSubFolder.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSubFolder.FocusHighlightEnabled = True
        Me.txtSubFolder.Location = New System.Drawing.Point(95, 273)
        Me.txtSubFolder.Name = "txtSubFolder"
        Me.txtSubFolder.Size = New System.Drawing.Size(50, 20)
        Me.txtSubFolder.TabIndex = 10
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(12, 273)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(81, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 9
        Me.JS_Label4.Text = "Thư mục con:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnBrowse.ColorTable = FastReport.DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnBrowse.Location = New System.Drawing.Point(527, 251)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(20, 20)
        Me.btnBrowse.TabIndex = 8
        Me.btnBrowse.Text = "..."
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 251)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(81, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 6
        Me.JS_Label3.Text = "Đường dẫn:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'txtRemarks
        '
        Me.txtRemarks.Border.Class = "TextBoxBorder"
        Me.txtRemarks.Border.CornerType = FastReport.DevComponents.DotNetBar.eCornerType.Square
        Me.txtRemarks.FocusHighlightEnabled = True
        Me.txtRemarks.Location = New System.Drawing.Point(95, 32)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRemarks.Size = New System.Drawing.Size(452, 20)
        Me.txtRemarks.TabIndex = 3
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
        Me.JS_Label2.Size = New System.Drawing.Size(81, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 2
        Me.JS_Label2.Text = "Mô tả:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'chkIsSource
        '
        Me.chkIsSource.BackgroundStyle.CornerType = FastReport.DevComponents.DotNetBar.eCornerType.Square
        Me.chkIsSource.Checked = True
        Me.chkIsSource.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsSource.CheckValue = "Y"
        Me.chkIsSource.Enabled = False
        Me.chkIsSource.Location = New System.Drawing.Point(376, 272)
        Me.chkIsSource.Name = "chkIsSource"
        Me.chkIsSource.Size = New System.Drawing.Size(171, 23)
        Me.chkIsSource.TabIndex = 15
        Me.chkIsSource.Text = "Lưu Mẫu báo cáo lên Server"
        '
        'txtReportName
        '
        Me.txtReportName.Border.Class = "TextBoxBorder"
        Me.txtReportName.Border.CornerType = FastReport.DevComponents.DotNetBar.eCornerType.Square
        Me.txtReportName.FocusHighlightEnabled = True
        Me.txtReportName.Location = New System.Drawing.Point(95, 10)
        Me.txtReportName.Name = "txtReportName"
        Me.txtReportName.Size = New System.Drawing.Size(452, 20)
        Me.txtReportName.TabIndex = 1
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
        Me.JS_Label1.Size = New System.Drawing.Size(81, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Tên báo cáo:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'txtReportFile
        '
        Me.txtReportFile.Border.Class = "TextBoxBorder"
        Me.txtReportFile.Border.CornerType = FastReport.DevComponents.DotNetBar.eCornerType.Square
        Me.txtReportFile.Enabled = False
        Me.txtReportFile.FocusHighlightEnabled = True
        Me.txtReportFile.Location = New System.Drawing.Point(95, 251)
        Me.txtReportFile.Name = "txtReportFile"
        Me.txtReportFile.Size = New System.Drawing.Size(430, 20)
        Me.txtReportFile.TabIndex = 7
        '
        'JS_Panel2
        '
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.btnClose)
        Me.JS_Panel2.Controls.Add(Me.btnSave)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_Panel2.Location = New System.Drawing.Point(5, 314)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(558, 37)
        Me.JS_Panel2.TabIndex = 1
        Me.JS_Panel2.Value = 0
        '
        'btnClose
        '
        Me.btnClose.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnClose.ColorTable = FastReport.DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(489, 7)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(58, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Đó&ng"
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(12, 7)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(58, 23)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "&Lưu"
        '
        'txtReportID
        '
        Me.txtReportID.Border.Class = "TextBoxBorder"
        Me.txtReportID.Border.CornerType = FastReport.DevComponents.DotNetBar.eCornerType.Square
        Me.txtReportID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReportID.FocusHighlightEnabled = True
        Me.txtReportID.Location = New System.Drawing.Point(146, 273)
        Me.txtReportID.Name = "txtReportID"
        Me.txtReportID.ReadOnly = True
        Me.txtReportID.Size = New System.Drawing.Size(71, 20)
        Me.txtReportID.TabIndex = 11
        '
        'FR_frmReportAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(568, 356)
        Me.Controls.Add(Me.JS_Panel2)
        Me.Controls.Add(Me.JS_Panel1)
        Me.KeyPreview = True
        Me.Name = "FR_frmReportAdd"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.TabText = "Cập nhật mẫu báo cáo"
        Me.Text = "Cập nhật mẫu báo cáo"
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.nudiOrder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtReportName As FastReport.DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtRemarks As FastReport.DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsSource As FastReport.DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents btnBrowse As FastReport.DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtReportFile As FastReport.DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Panel2 As Cyvotor.Libs.JS_Panel
    Friend WithEvents btnClose As FastReport.DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSave As FastReport.DevComponents.DotNetBar.ButtonX
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtSubFolder As FastReport.DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtSQL As FastReport.DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents nudiOrder As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label6 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtCZID As FastReport.DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtReportID As FastReport.DevComponents.DotNetBar.Controls.TextBoxX
End Class
