<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JS_frmBarcodeRead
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
        Me.lblTransName = New System.Windows.Forms.Label
        Me.txtBarcodeID = New Cyvotor.Libs.JS_TextBox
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
        Me.JS_Panel1.Location = New System.Drawing.Point(3, 92)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(278, 40)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Image = My.Resources.Resources.Home2
        Me.btnCancel.Location = New System.Drawing.Point(196, 8)
        Me.btnCancel.LockedEdit = False
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(70, 24)
        Me.btnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Tag2 = Nothing
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOK
        '
        Me.btnOK.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnOK.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnOK.Image = My.Resources.Resources.Add
        Me.btnOK.Location = New System.Drawing.Point(12, 8)
        Me.btnOK.LockedEdit = False
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(50, 24)
        Me.btnOK.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnOK.TabIndex = 0
        Me.btnOK.Tag2 = Nothing
        Me.btnOK.Text = "&OK"
        '
        'JS_Panel2
        '
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.lblTransName)
        Me.JS_Panel2.Controls.Add(Me.txtBarcodeID)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel2.Location = New System.Drawing.Point(3, 3)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(278, 79)
        Me.JS_Panel2.TabIndex = 1
        Me.JS_Panel2.Value = 0
        '
        'lblTransName
        '
        Me.lblTransName.Location = New System.Drawing.Point(12, 7)
        Me.lblTransName.Name = "lblTransName"
        Me.lblTransName.Size = New System.Drawing.Size(254, 24)
        Me.lblTransName.TabIndex = 1
        Me.lblTransName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtBarcodeID
        '
        Me.txtBarcodeID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtBarcodeID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBarcodeID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtBarcodeID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBarcodeID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBarcodeID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtBarcodeID.Border.Class = "TextBoxBorder"
        Me.txtBarcodeID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBarcodeID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBarcodeID.FocusHighlightEnabled = True
        Me.txtBarcodeID.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtBarcodeID.IsASCII = True
        Me.txtBarcodeID.Location = New System.Drawing.Point(12, 35)
        Me.txtBarcodeID.LockedEdit = False
        Me.txtBarcodeID.MaxLength = 15
        Me.txtBarcodeID.Name = "txtBarcodeID"
        Me.txtBarcodeID.PreventEnterBeep = True
        Me.txtBarcodeID.Size = New System.Drawing.Size(254, 29)
        Me.txtBarcodeID.TabIndex = 0
        Me.txtBarcodeID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'JS_frmBarcodeRead
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(284, 135)
        Me.Controls.Add(Me.JS_Panel2)
        Me.Controls.Add(Me.JS_Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "JS_frmBarcodeRead"
        Me.Text = "Đọc Barcode"
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents btnOK As Cyvotor.Libs.JS_Button
    Friend WithEvents JS_Panel2 As Cyvotor.Libs.JS_Panel
    Friend WithEvents txtBarcodeID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents btnCancel As Cyvotor.Libs.JS_Button
    Friend WithEvents lblTransName As System.Windows.Forms.Label
End Class
