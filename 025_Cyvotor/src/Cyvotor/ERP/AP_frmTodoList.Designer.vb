Namespace Cyvotor.ERP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AP_frmTodoList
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
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.btnCancel = New Cyvotor.Libs.JS_Button
        Me.btnOK = New Cyvotor.Libs.JS_Button
        Me.JS_Panel2 = New Cyvotor.Libs.JS_Panel
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.cldToDoDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label
        Me.cboToDoID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label
        Me.txtSubject = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label
        Me.txtMemo = New Cyvotor.Libs.JS_TextBox
        Me.JS_Panel1.SuspendLayout()
        Me.JS_Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.btnCancel)
        Me.JS_Panel1.Controls.Add(Me.btnOK)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_Panel1.Location = New System.Drawing.Point(3, 186)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(398, 30)
        Me.JS_Panel1.TabIndex = 1
        Me.JS_Panel1.Value = 0
       '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Image = My.Resources.Resources.Home
        Me.btnCancel.Location = New System.Drawing.Point(314, 5)
        Me.btnCancel.LockedEdit = False
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(64, 20)
        Me.btnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Tag2 = Nothing
        Me.btnCancel.Text = "&Thoát"
        '
        'btnOK
        '
        Me.btnOK.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnOK.Image = My.Resources.Resources.OK
        Me.btnOK.Location = New System.Drawing.Point(244, 5)
        Me.btnOK.LockedEdit = False
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(64, 20)
        Me.btnOK.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnOK.TabIndex = 0
        Me.btnOK.Tag2 = Nothing
        Me.btnOK.Text = "&OK"
         '
        'JS_Panel2
        '
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.txtMemo)
        Me.JS_Panel2.Controls.Add(Me.JS_Label4)
        Me.JS_Panel2.Controls.Add(Me.txtSubject)
        Me.JS_Panel2.Controls.Add(Me.JS_Label3)
        Me.JS_Panel2.Controls.Add(Me.cboToDoID)
        Me.JS_Panel2.Controls.Add(Me.JS_Label2)
        Me.JS_Panel2.Controls.Add(Me.cldToDoDate)
        Me.JS_Panel2.Controls.Add(Me.JS_Label1)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel2.Location = New System.Drawing.Point(3, 3)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(398, 183)
        Me.JS_Panel2.TabIndex = 0
        Me.JS_Panel2.Value = 0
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
        Me.JS_Label1.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Ngày:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'cldToDoDate
        '
        Me.cldToDoDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldToDoDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldToDoDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldToDoDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldToDoDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldToDoDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldToDoDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldToDoDate.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludeLiterals
        Me.cldToDoDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldToDoDate.FocusHighlightEnabled = True
        Me.cldToDoDate.Format = "dd/MM/yyyy"
        Me.cldToDoDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldToDoDate.Location = New System.Drawing.Point(101, 12)
        Me.cldToDoDate.LockedEdit = False
        Me.cldToDoDate.Mask = "00/00/0000"
        Me.cldToDoDate.Name = "cldToDoDate"
        Me.cldToDoDate.Size = New System.Drawing.Size(80, 20)
        Me.cldToDoDate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cldToDoDate.TabIndex = 1
        Me.cldToDoDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.cldToDoDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludeLiterals
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(12, 38)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 2
        Me.JS_Label2.Text = "Loại:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'cboToDoID
        '
        Me.cboToDoID.Location = New System.Drawing.Point(101, 38)
        Me.cboToDoID.Name = "cboToDoID"
        Me.cboToDoID.Size = New System.Drawing.Size(120, 20)
        Me.cboToDoID.TabIndex = 3
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 64)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 4
        Me.JS_Label3.Text = "Tiêu đề:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'txtSubject
        '
        Me.txtSubject.BackColor = System.Drawing.SystemColors.Window
        Me.txtSubject.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSubject.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtSubject.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSubject.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSubject.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSubject.Border.Class = "TextBoxBorder"
        Me.txtSubject.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSubject.FocusHighlightEnabled = True
        Me.txtSubject.IsASCII = False
        Me.txtSubject.Location = New System.Drawing.Point(101, 64)
        Me.txtSubject.LockedEdit = False
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(282, 20)
        Me.txtSubject.TabIndex = 5
        Me.txtSubject.MaxLength = 200
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(12, 90)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(87, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 6
        Me.JS_Label4.Text = "Nội dung:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'txtMemo
        '
        Me.txtMemo.BackColor = System.Drawing.SystemColors.Window
        Me.txtMemo.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemo.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMemo.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemo.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemo.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemo.Border.Class = "TextBoxBorder"
        Me.txtMemo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMemo.FocusHighlightEnabled = True
        Me.txtMemo.IsASCII = False
        Me.txtMemo.Location = New System.Drawing.Point(101, 90)
        Me.txtMemo.LockedEdit = False
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(282, 80)
        Me.txtMemo.TabIndex = 7
        Me.txtMemo.Multiline = True
        Me.txtMemo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'AP_frmTodoList
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(404, 219)
        Me.Controls.Add(Me.JS_Panel2)
        Me.Controls.Add(Me.JS_Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AP_frmTodoList"
        Me.Text = "Nhắc việc"
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel2.ResumeLayout(False)
        Me.JS_Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents btnCancel As Cyvotor.Libs.JS_Button
    Friend WithEvents btnOK As Cyvotor.Libs.JS_Button
    Friend WithEvents JS_Panel2 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldToDoDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents cboToDoID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtSubject As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtMemo As Cyvotor.Libs.JS_TextBox
End Class
End Namespace
