Imports Cyvotor.Libs

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HR_frmAllowanceShift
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HR_frmAllowanceShift))
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.txtAllowanceTypeName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.txtAllowanceName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.dgvList = New Cyvotor.Libs.JS_Grid()
        Me.JS_Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.txtAllowanceTypeName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtAllowanceName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(5, 5)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(293, 62)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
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
        'dgvList
        '
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.Location = New System.Drawing.Point(5, 67)
        Me.dgvList.Name = "dgvList"
        Me.dgvList.Size = New System.Drawing.Size(293, 240)
        Me.dgvList.TabIndex = 2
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
        Me.JS_ActionBar1.Location = New System.Drawing.Point(5, 307)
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
        'HR_frmAllowanceShift
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(303, 338)
        Me.Controls.Add(Me.dgvList)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Controls.Add(Me.JS_Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HR_frmAllowanceShift"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "Thiết lập Phụ cấp theo ca"
        Me.JS_Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As JS_Panel
    Friend WithEvents JS_ActionBar1 As JS_ActionBar
    Friend WithEvents txtAllowanceTypeName As JS_TextBox
    Friend WithEvents JS_Label2 As JS_Label
    Friend WithEvents txtAllowanceName As JS_TextBox
    Friend WithEvents JS_Label1 As JS_Label
    Friend WithEvents dgvList As JS_Grid
End Class
