Imports Cyvotor.Libs

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HR_frmAllowanceFixed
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HR_frmAllowanceFixed))
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.cmbAllowanceValueID = New Cyvotor.Libs.JS_ComboEx()
        Me.nudAllowanceValue = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.txtAllowanceValueName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.txtAllowanceTypeName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.txtAllowanceName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudAllowanceValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.cmbAllowanceValueID)
        Me.JS_Panel1.Controls.Add(Me.nudAllowanceValue)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.txtAllowanceValueName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.txtAllowanceTypeName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtAllowanceName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(5, 5)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(293, 114)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'cmbAllowanceValueID
        '
        Me.cmbAllowanceValueID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbAllowanceValueID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbAllowanceValueID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbAllowanceValueID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbAllowanceValueID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbAllowanceValueID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbAllowanceValueID.Border.Class = "TextBoxBorder"
        Me.cmbAllowanceValueID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbAllowanceValueID.Cached = Nothing
        Me.cmbAllowanceValueID.CacheID = Nothing
        Me.cmbAllowanceValueID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbAllowanceValueID.ColumnHeadersVisible = True
        Me.cmbAllowanceValueID.ColumnShow = CType(2, Byte)
        Me.cmbAllowanceValueID.FillterVisible = False
        Me.cmbAllowanceValueID.FocusHighlightEnabled = True
        Me.cmbAllowanceValueID.iAllow = CType(0, Byte)
        Me.cmbAllowanceValueID.iOption = CType(0, Byte)
        Me.cmbAllowanceValueID.IsASCII = True
        Me.cmbAllowanceValueID.IsEmbed = False
        Me.cmbAllowanceValueID.IsUseSP = False
        Me.cmbAllowanceValueID.Location = New System.Drawing.Point(71, 59)
        Me.cmbAllowanceValueID.LockedEdit = True
        Me.cmbAllowanceValueID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbAllowanceValueID.Name = "cmbAllowanceValueID"
        Me.cmbAllowanceValueID.PreventEnterBeep = True
        Me.cmbAllowanceValueID.RowHeadersVisible = True
        Me.cmbAllowanceValueID.SelectedIndex = -1
        Me.cmbAllowanceValueID.SelectedValue = ""
        Me.cmbAllowanceValueID.Size = New System.Drawing.Size(47, 20)
        Me.cmbAllowanceValueID.SQLSearchID = Nothing
        Me.cmbAllowanceValueID.SQLTableName = ""
        Me.cmbAllowanceValueID.SQLValueMember = Nothing
        Me.cmbAllowanceValueID.TabIndex = 5
        '
        'nudAllowanceValue
        '
        Me.nudAllowanceValue.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudAllowanceValue.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudAllowanceValue.DecimalPlaces = 2
        Me.nudAllowanceValue.FocusColor = System.Drawing.Color.Yellow
        Me.nudAllowanceValue.Location = New System.Drawing.Point(121, 81)
        Me.nudAllowanceValue.LockedEdit = True
        Me.nudAllowanceValue.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudAllowanceValue.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudAllowanceValue.Name = "nudAllowanceValue"
        Me.nudAllowanceValue.Size = New System.Drawing.Size(160, 20)
        Me.nudAllowanceValue.TabIndex = 8
        Me.nudAllowanceValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudAllowanceValue.ThousandsSeparator = True
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(12, 81)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(106, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 7
        Me.JS_Label4.Text = "Giá trị tính phụ cấp:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'txtAllowanceValueName
        '
        Me.txtAllowanceValueName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtAllowanceValueName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceValueName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtAllowanceValueName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceValueName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceValueName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceValueName.Border.Class = "TextBoxBorder"
        Me.txtAllowanceValueName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAllowanceValueName.FocusHighlightEnabled = True
        Me.txtAllowanceValueName.IsASCII = False
        Me.txtAllowanceValueName.Location = New System.Drawing.Point(121, 59)
        Me.txtAllowanceValueName.LockedEdit = False
        Me.txtAllowanceValueName.Name = "txtAllowanceValueName"
        Me.txtAllowanceValueName.PreventEnterBeep = True
        Me.txtAllowanceValueName.ReadOnly = True
        Me.txtAllowanceValueName.Size = New System.Drawing.Size(160, 20)
        Me.txtAllowanceValueName.TabIndex = 6
        Me.txtAllowanceValueName.TabStop = False
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 59)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(57, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 4
        Me.JS_Label3.Text = "Cách tính:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'txtAllowanceTypeName
        '
        Me.txtAllowanceTypeName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtAllowanceTypeName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceTypeName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtAllowanceTypeName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceTypeName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceTypeName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceTypeName.Border.Class = "TextBoxBorder"
        Me.txtAllowanceTypeName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAllowanceTypeName.FocusHighlightEnabled = True
        Me.txtAllowanceTypeName.IsASCII = False
        Me.txtAllowanceTypeName.Location = New System.Drawing.Point(71, 32)
        Me.txtAllowanceTypeName.LockedEdit = False
        Me.txtAllowanceTypeName.Name = "txtAllowanceTypeName"
        Me.txtAllowanceTypeName.PreventEnterBeep = True
        Me.txtAllowanceTypeName.ReadOnly = True
        Me.txtAllowanceTypeName.Size = New System.Drawing.Size(210, 20)
        Me.txtAllowanceTypeName.TabIndex = 3
        Me.txtAllowanceTypeName.TabStop = False
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(57, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 2
        Me.JS_Label2.Text = "Phân loại:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'txtAllowanceName
        '
        Me.txtAllowanceName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtAllowanceName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtAllowanceName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtAllowanceName.Border.Class = "TextBoxBorder"
        Me.txtAllowanceName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAllowanceName.FocusHighlightEnabled = True
        Me.txtAllowanceName.IsASCII = False
        Me.txtAllowanceName.Location = New System.Drawing.Point(71, 10)
        Me.txtAllowanceName.LockedEdit = False
        Me.txtAllowanceName.Name = "txtAllowanceName"
        Me.txtAllowanceName.PreventEnterBeep = True
        Me.txtAllowanceName.ReadOnly = True
        Me.txtAllowanceName.Size = New System.Drawing.Size(210, 20)
        Me.txtAllowanceName.TabIndex = 1
        Me.txtAllowanceName.TabStop = False
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(57, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Phụ cấp:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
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
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(5, 133)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(293, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 1
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'HR_frmAllowanceFixed
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(303, 164)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Controls.Add(Me.JS_Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HR_frmAllowanceFixed"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "Thiết lập Phụ cấp cố định"
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.nudAllowanceValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As JS_Panel
    Friend WithEvents JS_ActionBar1 As JS_ActionBar
    Friend WithEvents txtAllowanceTypeName As JS_TextBox
    Friend WithEvents JS_Label2 As JS_Label
    Friend WithEvents txtAllowanceName As JS_TextBox
    Friend WithEvents JS_Label1 As JS_Label
    Friend WithEvents JS_Label3 As JS_Label
    Friend WithEvents txtAllowanceValueName As JS_TextBox
    Friend WithEvents nudAllowanceValue As JS_NumericUpDown
    Friend WithEvents JS_Label4 As JS_Label
    Friend WithEvents cmbAllowanceValueID As JS_ComboEx
End Class
