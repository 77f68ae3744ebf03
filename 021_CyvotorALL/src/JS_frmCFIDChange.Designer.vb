<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JS_frmCFIDChange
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
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(JS_frmCFIDChange))
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.chkIsDel = New Cyvotor.Libs.JS_CheckBox()
        Me.txtID2 = New Cyvotor.Libs.JS_TextBox()
        Me.txtID1 = New Cyvotor.Libs.JS_TextBox()
        Me.txtCFName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.JS_Panel1.SuspendLayout()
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
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = False
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 119)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(309, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 1
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.chkIsDel)
        Me.JS_Panel1.Controls.Add(Me.txtID2)
        Me.JS_Panel1.Controls.Add(Me.txtID1)
        Me.JS_Panel1.Controls.Add(Me.txtCFName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(3, 3)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(309, 105)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'chkIsDel
        '
        Me.chkIsDel.AutoSize = True
        Me.chkIsDel.ForeColor = System.Drawing.Color.Red
        Me.chkIsDel.Location = New System.Drawing.Point(12, 79)
        Me.chkIsDel.LockedEdit = False
        Me.chkIsDel.Name = "chkIsDel"
        Me.chkIsDel.Size = New System.Drawing.Size(270, 18)
        Me.chkIsDel.TabIndex = 5
        Me.chkIsDel.TabStop = False
        Me.chkIsDel.Text = "Chuyển dữ liệu qua mã mới (Nếu mã mới đã tồn tại)"
        Me.chkIsDel.UseVisualStyleBackColor = True
        '
        'txtID2
        '
        Me.txtID2.BackColor = System.Drawing.SystemColors.Window
        Me.txtID2.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtID2.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtID2.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtID2.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtID2.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtID2.Border.Class = "TextBoxBorder"
        Me.txtID2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtID2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtID2.FocusHighlightEnabled = True
        Me.txtID2.IsASCII = True
        Me.txtID2.Location = New System.Drawing.Point(115, 54)
        Me.txtID2.LockedEdit = False
        Me.txtID2.MaxLength = 25
        Me.txtID2.Name = "txtID2"
        Me.txtID2.PreventEnterBeep = True
        Me.txtID2.Size = New System.Drawing.Size(183, 20)
        Me.txtID2.TabIndex = 4
        '
        'txtID1
        '
        Me.txtID1.BackColor = System.Drawing.SystemColors.Window
        Me.txtID1.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtID1.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtID1.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtID1.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtID1.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtID1.Border.Class = "TextBoxBorder"
        Me.txtID1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtID1.FocusHighlightEnabled = True
        Me.txtID1.IsASCII = False
        Me.txtID1.Location = New System.Drawing.Point(115, 32)
        Me.txtID1.LockedEdit = False
        Me.txtID1.Name = "txtID1"
        Me.txtID1.PreventEnterBeep = True
        Me.txtID1.ReadOnly = True
        Me.txtID1.Size = New System.Drawing.Size(183, 20)
        Me.txtID1.TabIndex = 4
        '
        'txtCFName
        '
        Me.txtCFName.BackColor = System.Drawing.SystemColors.Window
        Me.txtCFName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCFName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtCFName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCFName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCFName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCFName.Border.Class = "TextBoxBorder"
        Me.txtCFName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCFName.FocusHighlightEnabled = True
        Me.txtCFName.IsASCII = False
        Me.txtCFName.Location = New System.Drawing.Point(115, 10)
        Me.txtCFName.LockedEdit = False
        Me.txtCFName.Name = "txtCFName"
        Me.txtCFName.PreventEnterBeep = True
        Me.txtCFName.ReadOnly = True
        Me.txtCFName.Size = New System.Drawing.Size(183, 20)
        Me.txtCFName.TabIndex = 3
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 2
        Me.JS_Label3.Text = "Mã  mới:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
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
        Me.JS_Label2.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 1
        Me.JS_Label2.Text = "Mã cũ:"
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
        Me.JS_Label1.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Loại danh mục:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'JS_frmCFIDChange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(315, 148)
        Me.Controls.Add(Me.JS_Panel1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "JS_frmCFIDChange"
        Me.Text = "Sửa mã danh mục"
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_ActionBar1 As Libs.JS_ActionBar
    Friend WithEvents JS_Panel1 As Libs.JS_Panel
    Friend WithEvents JS_Label2 As Libs.JS_Label
    Friend WithEvents JS_Label1 As Libs.JS_Label
    Friend WithEvents txtID2 As Libs.JS_TextBox
    Friend WithEvents txtID1 As Libs.JS_TextBox
    Friend WithEvents txtCFName As Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Libs.JS_Label
    Friend WithEvents chkIsDel As Libs.JS_CheckBox
End Class
