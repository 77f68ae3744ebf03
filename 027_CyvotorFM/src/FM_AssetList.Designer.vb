<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FM_AssetList
    Inherits Cyvotor.Libs.JS_UserControl

    'UserControl1 overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FM_AssetList))
        Me.grb = New Cyvotor.Libs.JS_GroupBox()
        Me.cmbID = New Cyvotor.Libs.JS_ComboEx()
        Me.txtID = New Cyvotor.Libs.JS_TextBox()
        Me.txtName = New Cyvotor.Libs.JS_TextBox()
        Me.opt3 = New Cyvotor.Libs.JS_RadioButton()
        Me.opt2 = New Cyvotor.Libs.JS_RadioButton()
        Me.opt1 = New Cyvotor.Libs.JS_RadioButton()
        Me.grb.SuspendLayout()
        Me.SuspendLayout()
        '
        'grb
        '
        Me.grb.BackColor = System.Drawing.Color.Transparent
        Me.grb.BackgroundColor = System.Drawing.Color.Transparent
        Me.grb.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.grb.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.Vertical
        Me.grb.BorderColor = System.Drawing.Color.SteelBlue
        Me.grb.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.grb.BorderThickness = 1.0!
        Me.grb.BorderTitle = False
        Me.grb.Controls.Add(Me.cmbID)
        Me.grb.Controls.Add(Me.txtID)
        Me.grb.Controls.Add(Me.txtName)
        Me.grb.Controls.Add(Me.opt3)
        Me.grb.Controls.Add(Me.opt2)
        Me.grb.Controls.Add(Me.opt1)
        Me.grb.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.grb.Dock = System.Windows.Forms.DockStyle.Top
        Me.grb.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.grb.Location = New System.Drawing.Point(0, 0)
        Me.grb.Name = "grb"
        Me.grb.PaintGroupBox = True
        Me.grb.RoundCorners = 3
        Me.grb.ShadowColor = System.Drawing.Color.DarkGray
        Me.grb.ShadowControl = False
        Me.grb.ShadowThickness = 3
        Me.grb.Size = New System.Drawing.Size(565, 73)
        Me.grb.TabIndex = 0
        Me.grb.TabStop = False
        Me.grb.Text = "Tài sản"
        Me.grb.Value = CType(0, Byte)
        '
        'cmbID
        '
        Me.cmbID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbID.Border.Class = "TextBoxBorder"
        Me.cmbID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbID.CharacterCasing = System.Windows.Forms.CharacterCasing.[Upper]
        Me.cmbID.ColumnHeadersVisible = True
        Me.cmbID.ColumnShow = CType(2, Byte)
        Me.cmbID.FillterVisible = False
        Me.cmbID.FocusHighlightEnabled = True
        Me.cmbID.IsASCII = True
        Me.cmbID.IsEmbed = False
        Me.cmbID.IsUseSP = False
        Me.cmbID.Location = New System.Drawing.Point(140, 43)
        Me.cmbID.LockedEdit = False
        Me.cmbID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbID.Name = "cmbID"
        Me.cmbID.PreventEnterBeep = True
        Me.cmbID.RowHeadersVisible = True
        Me.cmbID.SelectedIndex = -1
        Me.cmbID.SelectedValue = ""
        Me.cmbID.Size = New System.Drawing.Size(120, 20)
        Me.cmbID.SQLSearchID = Nothing
        Me.cmbID.SQLValueMember = Nothing
        Me.cmbID.TabIndex = 4
        '
        'txtID
        '
        Me.txtID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtID.Border.Class = "TextBoxBorder"
        Me.txtID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtID.Enabled = False
        Me.txtID.FocusHighlightEnabled = True
        Me.txtID.IsASCII = False
        Me.txtID.Location = New System.Drawing.Point(263, 19)
        Me.txtID.LockedEdit = False
        Me.txtID.Name = "txtID"
        Me.txtID.PreventEnterBeep = True
        Me.txtID.Size = New System.Drawing.Size(288, 20)
        Me.txtID.TabIndex = 2
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtName.Border.Class = "TextBoxBorder"
        Me.txtName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtName.Enabled = False
        Me.txtName.FocusHighlightEnabled = True
        Me.txtName.IsASCII = False
        Me.txtName.Location = New System.Drawing.Point(263, 43)
        Me.txtName.LockedEdit = False
        Me.txtName.Name = "txtName"
        Me.txtName.PreventEnterBeep = True
        Me.txtName.Size = New System.Drawing.Size(288, 20)
        Me.txtName.TabIndex = 5
        '
        'opt3
        '
        Me.opt3.AutoSize = True
        Me.opt3.Location = New System.Drawing.Point(12, 44)
        Me.opt3.LockedEdit = False
        Me.opt3.Name = "opt3"
        Me.opt3.Size = New System.Drawing.Size(73, 18)
        Me.opt3.TabIndex = 3
        Me.opt3.TabStop = True
        Me.opt3.Text = "Mã Tài sản:"
        Me.opt3.UseVisualStyleBackColor = True
        Me.opt3.Value = CType(3, Byte)
        '
        'opt2
        '
        Me.opt2.AutoSize = True
        Me.opt2.Location = New System.Drawing.Point(140, 20)
        Me.opt2.LockedEdit = False
        Me.opt2.Name = "opt2"
        Me.opt2.Size = New System.Drawing.Size(113, 18)
        Me.opt2.TabIndex = 1
        Me.opt2.TabStop = True
        Me.opt2.Text = "Mã nhóm ký tự (*):"
        Me.opt2.UseVisualStyleBackColor = True
        Me.opt2.Value = CType(2, Byte)
        '
        'opt1
        '
        Me.opt1.AutoSize = True
        Me.opt1.Checked = True
        Me.opt1.Location = New System.Drawing.Point(12, 20)
        Me.opt1.LockedEdit = False
        Me.opt1.Name = "opt1"
        Me.opt1.Size = New System.Drawing.Size(86, 18)
        Me.opt1.TabIndex = 0
        Me.opt1.TabStop = True
        Me.opt1.Text = "Tất cả Tài sản"
        Me.opt1.UseVisualStyleBackColor = True
        Me.opt1.Value = CType(1, Byte)
        '
        'FM_AssetList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.Controls.Add(Me.grb)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FM_AssetList"
        Me.Size = New System.Drawing.Size(565, 75)
        Me.Value = CType(1, Byte)
        Me.grb.ResumeLayout(False)
        Me.grb.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grb As Cyvotor.Libs.JS_GroupBox
    Friend WithEvents opt3 As Cyvotor.Libs.JS_RadioButton
    Friend WithEvents opt1 As Cyvotor.Libs.JS_RadioButton
    Friend WithEvents txtID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents opt2 As Cyvotor.Libs.JS_RadioButton
    Friend WithEvents cmbID As Cyvotor.Libs.JS_ComboEx

End Class
