Namespace Cyvotor.ERP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AP_frmShortcut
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
        Me.lblTransName = New System.Windows.Forms.Label
        Me.JS_Panel2 = New Cyvotor.Libs.JS_Panel
        Me.txtMenuID = New Cyvotor.Libs.JS_TextBox
        Me.JS_Panel3 = New Cyvotor.Libs.JS_Panel
        Me.JS_Panel1.SuspendLayout()
        Me.JS_Panel2.SuspendLayout()
        Me.JS_Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.btnCancel)
        Me.JS_Panel1.Controls.Add(Me.btnOK)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_Panel1.Location = New System.Drawing.Point(5, 70)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(185, 30)
        Me.JS_Panel1.TabIndex = 2
        Me.JS_Panel1.Value = 0
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Image = My.Resources.Resources.Home
        Me.btnCancel.Location = New System.Drawing.Point(115, 5)
        Me.btnCancel.LockedEdit = False
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(64, 20)
        Me.btnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Tag2 = Nothing
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOK
        '
        Me.btnOK.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnOK.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnOK.Image = My.Resources.Resources.OK
        Me.btnOK.Location = New System.Drawing.Point(7, 5)
        Me.btnOK.LockedEdit = False
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(39, 20)
        Me.btnOK.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnOK.TabIndex = 0
        Me.btnOK.Tag2 = Nothing
        Me.btnOK.Text = "&OK"
        '
        'lblTransName
        '
        Me.lblTransName.Location = New System.Drawing.Point(12, 2)
        Me.lblTransName.Name = "lblTransName"
        Me.lblTransName.Size = New System.Drawing.Size(166, 18)
        Me.lblTransName.TabIndex = 1
        Me.lblTransName.Text = "Nhập mã menu lệnh"
        Me.lblTransName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'JS_Panel2
        '
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.lblTransName)
        Me.JS_Panel2.Controls.Add(Me.txtMenuID)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel2.Location = New System.Drawing.Point(5, 5)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(185, 59)
        Me.JS_Panel2.TabIndex = 3
        Me.JS_Panel2.Value = 0
        '
        'txtMenuID
        '
        Me.txtMenuID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtMenuID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMenuID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMenuID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMenuID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMenuID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMenuID.Border.Class = "TextBoxBorder"
        Me.txtMenuID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMenuID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMenuID.FocusHighlightEnabled = True
        Me.txtMenuID.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtMenuID.IsASCII = True
        Me.txtMenuID.Location = New System.Drawing.Point(12, 22)
        Me.txtMenuID.LockedEdit = False
        Me.txtMenuID.MaxLength = 15
        Me.txtMenuID.Name = "txtMenuID"
        Me.txtMenuID.PreventEnterBeep = True
        Me.txtMenuID.Size = New System.Drawing.Size(166, 29)
        Me.txtMenuID.TabIndex = 0
        Me.txtMenuID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'JS_Panel3
        '
        Me.JS_Panel3.BorderColor = System.Drawing.Color.OrangeRed
        Me.JS_Panel3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel3.Controls.Add(Me.JS_Panel1)
        Me.JS_Panel3.Controls.Add(Me.JS_Panel2)
        Me.JS_Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel3.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel3.Name = "JS_Panel3"
        Me.JS_Panel3.Padding = New System.Windows.Forms.Padding(5)
        Me.JS_Panel3.Size = New System.Drawing.Size(195, 105)
        Me.JS_Panel3.TabIndex = 4
        Me.JS_Panel3.Value = 0
        '
        'AP_frmShortcut
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(195, 105)
        Me.ControlBox = False
        Me.Controls.Add(Me.JS_Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "AP_frmShortcut"
        Me.Padding = New System.Windows.Forms.Padding(0)
        Me.Text = "Gọi tắt menu lệnh"
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel2.ResumeLayout(False)
        Me.JS_Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents btnCancel As Cyvotor.Libs.JS_Button
    Friend WithEvents btnOK As Cyvotor.Libs.JS_Button
    Friend WithEvents lblTransName As System.Windows.Forms.Label
    Friend WithEvents JS_Panel2 As Cyvotor.Libs.JS_Panel
    Friend WithEvents txtMenuID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Panel3 As Cyvotor.Libs.JS_Panel
End Class
End Namespace
