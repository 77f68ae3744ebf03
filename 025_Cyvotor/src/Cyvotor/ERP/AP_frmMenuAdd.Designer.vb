Namespace Cyvotor.ERP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AP_frmMenuAdd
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
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.btnSave = New DevComponents.DotNetBar.ButtonItem()
        Me.btnClose = New DevComponents.DotNetBar.ButtonItem()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.txtMenuNameEG = New Cyvotor.Libs.JS_TextBox()
        Me.chkIsSME = New Cyvotor.Libs.JS_CheckBox()
        Me.txtNotes = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.chkIsLocked = New Cyvotor.Libs.JS_CheckBox()
        Me.txtRemarks = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.txtParentName = New Cyvotor.Libs.JS_TextBox()
        Me.txtParentID = New Cyvotor.Libs.JS_TextBox()
        Me.txtMenuID = New Cyvotor.Libs.JS_TextBox()
        Me.txtMenuNameVN = New Cyvotor.Libs.JS_TextBox()
        Me.JS_GroupBox1 = New Cyvotor.Libs.JS_GroupBox()
        Me.chkIsLK = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsCL = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsPri = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsApp = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsPrint = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsDel = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsEdit = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsAdd = New Cyvotor.Libs.JS_CheckBox()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.nudOrderNo = New Cyvotor.Libs.JS_NumericUpDown()
        Me.chkIsHRM = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsERP = New Cyvotor.Libs.JS_CheckBox()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.txtCZID = New Cyvotor.Libs.JS_TextBox()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_Panel1.SuspendLayout()
        Me.JS_GroupBox1.SuspendLayout()
        CType(Me.nudOrderNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Bar1
        '
        Me.Bar1.AntiAlias = True
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bar1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnSave, Me.btnClose})
        Me.Bar1.Location = New System.Drawing.Point(3, 3)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(424, 25)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.Bar1.TabIndex = 0
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "Bar1"
        '
        'btnSave
        '
        Me.btnSave.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSave.Image = My.Resources.Resources.Save
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Text = "Lưu"
        '
        'btnClose
        '
        Me.btnClose.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnClose.Image = My.Resources.Resources.Home
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Text = "Đó&ng"
        '
        'JS_Panel1
        '
        Me.JS_Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.txtMenuNameEG)
        Me.JS_Panel1.Controls.Add(Me.chkIsSME)
        Me.JS_Panel1.Controls.Add(Me.txtNotes)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.chkIsLocked)
        Me.JS_Panel1.Controls.Add(Me.txtRemarks)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.txtParentName)
        Me.JS_Panel1.Controls.Add(Me.txtParentID)
        Me.JS_Panel1.Controls.Add(Me.txtMenuID)
        Me.JS_Panel1.Controls.Add(Me.txtMenuNameVN)
        Me.JS_Panel1.Controls.Add(Me.JS_GroupBox1)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.nudOrderNo)
        Me.JS_Panel1.Controls.Add(Me.chkIsHRM)
        Me.JS_Panel1.Controls.Add(Me.chkIsERP)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Location = New System.Drawing.Point(5, 32)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(419, 238)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'txtMenuNameEG
        '
        Me.txtMenuNameEG.BackColor = System.Drawing.SystemColors.Window
        Me.txtMenuNameEG.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMenuNameEG.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMenuNameEG.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMenuNameEG.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMenuNameEG.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMenuNameEG.Border.Class = "TextBoxBorder"
        Me.txtMenuNameEG.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMenuNameEG.FocusHighlightEnabled = True
        Me.txtMenuNameEG.IsASCII = False
        Me.txtMenuNameEG.Location = New System.Drawing.Point(82, 72)
        Me.txtMenuNameEG.LockedEdit = False
        Me.txtMenuNameEG.Name = "txtMenuNameEG"
        Me.txtMenuNameEG.PreventEnterBeep = True
        Me.txtMenuNameEG.Size = New System.Drawing.Size(327, 20)
        Me.txtMenuNameEG.TabIndex = 12
        '
        'chkIsSME
        '
        Me.chkIsSME.AutoSize = True
        Me.chkIsSME.Checked = True
        Me.chkIsSME.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsSME.Location = New System.Drawing.Point(310, 9)
        Me.chkIsSME.LockedEdit = False
        Me.chkIsSME.Name = "chkIsSME"
        Me.chkIsSME.Size = New System.Drawing.Size(47, 18)
        Me.chkIsSME.TabIndex = 5
        Me.chkIsSME.TabStop = False
        Me.chkIsSME.Text = "SME"
        Me.chkIsSME.UseVisualStyleBackColor = True
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.SystemColors.Window
        Me.txtNotes.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtNotes.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtNotes.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtNotes.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtNotes.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtNotes.Border.Class = "TextBoxBorder"
        Me.txtNotes.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNotes.FocusHighlightEnabled = True
        Me.txtNotes.IsASCII = False
        Me.txtNotes.Location = New System.Drawing.Point(82, 115)
        Me.txtNotes.LockedEdit = False
        Me.txtNotes.MaxLength = 250
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.PreventEnterBeep = True
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(327, 43)
        Me.txtNotes.TabIndex = 16
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(10, 116)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(70, 19)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 15
        Me.JS_Label6.Text = "Mô tả:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'chkIsLocked
        '
        Me.chkIsLocked.AutoSize = True
        Me.chkIsLocked.Location = New System.Drawing.Point(10, 140)
        Me.chkIsLocked.LockedEdit = False
        Me.chkIsLocked.Name = "chkIsLocked"
        Me.chkIsLocked.Size = New System.Drawing.Size(51, 18)
        Me.chkIsLocked.TabIndex = 17
        Me.chkIsLocked.TabStop = False
        Me.chkIsLocked.Text = "Khóa"
        Me.chkIsLocked.UseVisualStyleBackColor = True
        '
        'txtRemarks
        '
        Me.txtRemarks.BackColor = System.Drawing.SystemColors.Window
        Me.txtRemarks.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRemarks.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtRemarks.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRemarks.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRemarks.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtRemarks.Border.Class = "TextBoxBorder"
        Me.txtRemarks.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRemarks.FocusHighlightEnabled = True
        Me.txtRemarks.IsASCII = False
        Me.txtRemarks.Location = New System.Drawing.Point(82, 94)
        Me.txtRemarks.LockedEdit = False
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.PreventEnterBeep = True
        Me.txtRemarks.Size = New System.Drawing.Size(327, 20)
        Me.txtRemarks.TabIndex = 14
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(10, 95)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(70, 19)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 13
        Me.JS_Label5.Text = "Ghi chú(iPri):"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'txtParentName
        '
        Me.txtParentName.BackColor = System.Drawing.SystemColors.Window
        Me.txtParentName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtParentName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtParentName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtParentName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtParentName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtParentName.Border.Class = "TextBoxBorder"
        Me.txtParentName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtParentName.Enabled = False
        Me.txtParentName.FocusHighlightEnabled = True
        Me.txtParentName.IsASCII = False
        Me.txtParentName.Location = New System.Drawing.Point(155, 29)
        Me.txtParentName.LockedEdit = False
        Me.txtParentName.Name = "txtParentName"
        Me.txtParentName.PreventEnterBeep = True
        Me.txtParentName.Size = New System.Drawing.Size(254, 20)
        Me.txtParentName.TabIndex = 9
        '
        'txtParentID
        '
        Me.txtParentID.BackColor = System.Drawing.SystemColors.Window
        Me.txtParentID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtParentID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtParentID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtParentID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtParentID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtParentID.Border.Class = "TextBoxBorder"
        Me.txtParentID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtParentID.Enabled = False
        Me.txtParentID.FocusHighlightEnabled = True
        Me.txtParentID.IsASCII = False
        Me.txtParentID.Location = New System.Drawing.Point(82, 29)
        Me.txtParentID.LockedEdit = False
        Me.txtParentID.Name = "txtParentID"
        Me.txtParentID.PreventEnterBeep = True
        Me.txtParentID.Size = New System.Drawing.Size(71, 20)
        Me.txtParentID.TabIndex = 8
        '
        'txtMenuID
        '
        Me.txtMenuID.BackColor = System.Drawing.SystemColors.Window
        Me.txtMenuID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMenuID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMenuID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMenuID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMenuID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMenuID.Border.Class = "TextBoxBorder"
        Me.txtMenuID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMenuID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMenuID.FocusHighlightEnabled = True
        Me.txtMenuID.IsASCII = False
        Me.txtMenuID.Location = New System.Drawing.Point(82, 8)
        Me.txtMenuID.LockedEdit = False
        Me.txtMenuID.MaxLength = 5
        Me.txtMenuID.Name = "txtMenuID"
        Me.txtMenuID.PreventEnterBeep = True
        Me.txtMenuID.Size = New System.Drawing.Size(71, 20)
        Me.txtMenuID.TabIndex = 1
        '
        'txtMenuNameVN
        '
        Me.txtMenuNameVN.BackColor = System.Drawing.SystemColors.Window
        Me.txtMenuNameVN.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMenuNameVN.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMenuNameVN.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMenuNameVN.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMenuNameVN.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMenuNameVN.Border.Class = "TextBoxBorder"
        Me.txtMenuNameVN.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMenuNameVN.FocusHighlightEnabled = True
        Me.txtMenuNameVN.IsASCII = False
        Me.txtMenuNameVN.Location = New System.Drawing.Point(82, 50)
        Me.txtMenuNameVN.LockedEdit = False
        Me.txtMenuNameVN.Name = "txtMenuNameVN"
        Me.txtMenuNameVN.PreventEnterBeep = True
        Me.txtMenuNameVN.Size = New System.Drawing.Size(327, 20)
        Me.txtMenuNameVN.TabIndex = 11
        '
        'JS_GroupBox1
        '
        Me.JS_GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox1.BackgroundColor = System.Drawing.Color.Transparent
        Me.JS_GroupBox1.BackgroundGradientColor = System.Drawing.SystemColors.Control
        Me.JS_GroupBox1.BackgroundGradientMode = Cyvotor.Libs.JS_GroupBox.GroupBoxGradientMode.None
        Me.JS_GroupBox1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_GroupBox1.BorderColorType = Cyvotor.Libs.JS_GroupBox.BorderColorTypes.Custom
        Me.JS_GroupBox1.BorderThickness = 1.0!
        Me.JS_GroupBox1.BorderTitle = False
        Me.JS_GroupBox1.Controls.Add(Me.txtCZID)
        Me.JS_GroupBox1.Controls.Add(Me.chkIsLK)
        Me.JS_GroupBox1.Controls.Add(Me.chkIsCL)
        Me.JS_GroupBox1.Controls.Add(Me.chkIsPri)
        Me.JS_GroupBox1.Controls.Add(Me.chkIsApp)
        Me.JS_GroupBox1.Controls.Add(Me.chkIsPrint)
        Me.JS_GroupBox1.Controls.Add(Me.chkIsDel)
        Me.JS_GroupBox1.Controls.Add(Me.chkIsEdit)
        Me.JS_GroupBox1.Controls.Add(Me.chkIsAdd)
        Me.JS_GroupBox1.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.JS_GroupBox1.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.JS_GroupBox1.Location = New System.Drawing.Point(10, 158)
        Me.JS_GroupBox1.Name = "JS_GroupBox1"
        Me.JS_GroupBox1.PaintGroupBox = True
        Me.JS_GroupBox1.RoundCorners = 3
        Me.JS_GroupBox1.ShadowColor = System.Drawing.Color.DarkGray
        Me.JS_GroupBox1.ShadowControl = False
        Me.JS_GroupBox1.ShadowThickness = 3
        Me.JS_GroupBox1.Size = New System.Drawing.Size(399, 72)
        Me.JS_GroupBox1.TabIndex = 18
        Me.JS_GroupBox1.TabStop = False
        Me.JS_GroupBox1.Text = "Hành động"
        Me.JS_GroupBox1.Value = CType(0, Byte)
        '
        'chkIsLK
        '
        Me.chkIsLK.AutoSize = True
        Me.chkIsLK.Location = New System.Drawing.Point(181, 43)
        Me.chkIsLK.LockedEdit = False
        Me.chkIsLK.Name = "chkIsLK"
        Me.chkIsLK.Size = New System.Drawing.Size(51, 18)
        Me.chkIsLK.TabIndex = 6
        Me.chkIsLK.TabStop = False
        Me.chkIsLK.Text = "Khóa"
        Me.chkIsLK.UseVisualStyleBackColor = True
        '
        'chkIsCL
        '
        Me.chkIsCL.AutoSize = True
        Me.chkIsCL.Location = New System.Drawing.Point(91, 43)
        Me.chkIsCL.LockedEdit = False
        Me.chkIsCL.Name = "chkIsCL"
        Me.chkIsCL.Size = New System.Drawing.Size(52, 18)
        Me.chkIsCL.TabIndex = 5
        Me.chkIsCL.TabStop = False
        Me.chkIsCL.Text = "Đóng"
        Me.chkIsCL.UseVisualStyleBackColor = True
        '
        'chkIsPri
        '
        Me.chkIsPri.AutoSize = True
        Me.chkIsPri.Location = New System.Drawing.Point(268, 43)
        Me.chkIsPri.LockedEdit = False
        Me.chkIsPri.Name = "chkIsPri"
        Me.chkIsPri.Size = New System.Drawing.Size(66, 18)
        Me.chkIsPri.TabIndex = 7
        Me.chkIsPri.TabStop = False
        Me.chkIsPri.Text = "Cá nhân"
        Me.chkIsPri.UseVisualStyleBackColor = True
        '
        'chkIsApp
        '
        Me.chkIsApp.AutoSize = True
        Me.chkIsApp.Location = New System.Drawing.Point(10, 43)
        Me.chkIsApp.LockedEdit = False
        Me.chkIsApp.Name = "chkIsApp"
        Me.chkIsApp.Size = New System.Drawing.Size(54, 18)
        Me.chkIsApp.TabIndex = 4
        Me.chkIsApp.TabStop = False
        Me.chkIsApp.Text = "Duyệt"
        Me.chkIsApp.UseVisualStyleBackColor = True
        '
        'chkIsPrint
        '
        Me.chkIsPrint.AutoSize = True
        Me.chkIsPrint.Checked = True
        Me.chkIsPrint.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsPrint.Location = New System.Drawing.Point(268, 20)
        Me.chkIsPrint.LockedEdit = False
        Me.chkIsPrint.Name = "chkIsPrint"
        Me.chkIsPrint.Size = New System.Drawing.Size(34, 18)
        Me.chkIsPrint.TabIndex = 3
        Me.chkIsPrint.TabStop = False
        Me.chkIsPrint.Text = "In"
        Me.chkIsPrint.UseVisualStyleBackColor = True
        '
        'chkIsDel
        '
        Me.chkIsDel.AutoSize = True
        Me.chkIsDel.Checked = True
        Me.chkIsDel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsDel.Location = New System.Drawing.Point(181, 20)
        Me.chkIsDel.LockedEdit = False
        Me.chkIsDel.Name = "chkIsDel"
        Me.chkIsDel.Size = New System.Drawing.Size(45, 18)
        Me.chkIsDel.TabIndex = 2
        Me.chkIsDel.TabStop = False
        Me.chkIsDel.Text = "Xóa"
        Me.chkIsDel.UseVisualStyleBackColor = True
        '
        'chkIsEdit
        '
        Me.chkIsEdit.AutoSize = True
        Me.chkIsEdit.Checked = True
        Me.chkIsEdit.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsEdit.Location = New System.Drawing.Point(91, 20)
        Me.chkIsEdit.LockedEdit = False
        Me.chkIsEdit.Name = "chkIsEdit"
        Me.chkIsEdit.Size = New System.Drawing.Size(46, 18)
        Me.chkIsEdit.TabIndex = 1
        Me.chkIsEdit.TabStop = False
        Me.chkIsEdit.Text = "Sửa"
        Me.chkIsEdit.UseVisualStyleBackColor = True
        '
        'chkIsAdd
        '
        Me.chkIsAdd.AutoSize = True
        Me.chkIsAdd.Checked = True
        Me.chkIsAdd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsAdd.Location = New System.Drawing.Point(10, 20)
        Me.chkIsAdd.LockedEdit = False
        Me.chkIsAdd.Name = "chkIsAdd"
        Me.chkIsAdd.Size = New System.Drawing.Size(52, 18)
        Me.chkIsAdd.TabIndex = 0
        Me.chkIsAdd.TabStop = False
        Me.chkIsAdd.Text = "Thêm"
        Me.chkIsAdd.UseVisualStyleBackColor = True
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(159, 9)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(48, 19)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 2
        Me.JS_Label4.Text = "Thứ tự:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'nudOrderNo
        '
        Me.nudOrderNo.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudOrderNo.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudOrderNo.FocusColor = System.Drawing.Color.Yellow
        Me.nudOrderNo.Location = New System.Drawing.Point(209, 8)
        Me.nudOrderNo.LockedEdit = False
        Me.nudOrderNo.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudOrderNo.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudOrderNo.Name = "nudOrderNo"
        Me.nudOrderNo.Size = New System.Drawing.Size(47, 20)
        Me.nudOrderNo.TabIndex = 3
        Me.nudOrderNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudOrderNo.ThousandsSeparator = True
        '
        'chkIsHRM
        '
        Me.chkIsHRM.AutoSize = True
        Me.chkIsHRM.Checked = True
        Me.chkIsHRM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsHRM.Location = New System.Drawing.Point(361, 9)
        Me.chkIsHRM.LockedEdit = False
        Me.chkIsHRM.Name = "chkIsHRM"
        Me.chkIsHRM.Size = New System.Drawing.Size(48, 18)
        Me.chkIsHRM.TabIndex = 6
        Me.chkIsHRM.TabStop = False
        Me.chkIsHRM.Text = "HRM"
        Me.chkIsHRM.UseVisualStyleBackColor = True
        '
        'chkIsERP
        '
        Me.chkIsERP.AutoSize = True
        Me.chkIsERP.Checked = True
        Me.chkIsERP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsERP.Location = New System.Drawing.Point(264, 9)
        Me.chkIsERP.LockedEdit = False
        Me.chkIsERP.Name = "chkIsERP"
        Me.chkIsERP.Size = New System.Drawing.Size(45, 18)
        Me.chkIsERP.TabIndex = 4
        Me.chkIsERP.TabStop = False
        Me.chkIsERP.Text = "ERP"
        Me.chkIsERP.UseVisualStyleBackColor = True
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(10, 51)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(70, 19)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 10
        Me.JS_Label3.Text = "Tên menu:"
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
        Me.JS_Label2.Location = New System.Drawing.Point(10, 30)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(70, 19)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 7
        Me.JS_Label2.Text = "Menu cha:"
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
        Me.JS_Label1.Location = New System.Drawing.Point(10, 9)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(70, 19)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Mã Menu:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'txtCZID
        '
        Me.txtCZID.BackColor = System.Drawing.SystemColors.Window
        Me.txtCZID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCZID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtCZID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCZID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCZID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCZID.Border.Class = "TextBoxBorder"
        Me.txtCZID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCZID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCZID.FocusHighlightEnabled = True
        Me.txtCZID.IsASCII = False
        Me.txtCZID.Location = New System.Drawing.Point(348, 19)
        Me.txtCZID.LockedEdit = False
        Me.txtCZID.MaxLength = 5
        Me.txtCZID.Name = "txtCZID"
        Me.txtCZID.PreventEnterBeep = True
        Me.txtCZID.Size = New System.Drawing.Size(40, 20)
        Me.txtCZID.TabIndex = 8
        '
        'AP_frmMenuAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 276)
        Me.Controls.Add(Me.JS_Panel1)
        Me.Controls.Add(Me.Bar1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AP_frmMenuAdd"
        Me.TabText = "AP_frmMenuAdd"
        Me.Text = "Thêm/Sửa menu"
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        Me.JS_GroupBox1.ResumeLayout(False)
        Me.JS_GroupBox1.PerformLayout()
        CType(Me.nudOrderNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnClose As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents JS_Panel1 As Libs.JS_Panel
    Friend WithEvents JS_Label1 As Libs.JS_Label
    Friend WithEvents JS_Label3 As Libs.JS_Label
    Friend WithEvents JS_Label2 As Libs.JS_Label
    Friend WithEvents chkIsHRM As Libs.JS_CheckBox
    Friend WithEvents chkIsERP As Libs.JS_CheckBox
    Friend WithEvents chkIsPri As Libs.JS_CheckBox
    Friend WithEvents chkIsApp As Libs.JS_CheckBox
    Friend WithEvents chkIsPrint As Libs.JS_CheckBox
    Friend WithEvents chkIsDel As Libs.JS_CheckBox
    Friend WithEvents chkIsEdit As Libs.JS_CheckBox
    Friend WithEvents JS_Label4 As Libs.JS_Label
    Friend WithEvents nudOrderNo As Libs.JS_NumericUpDown
    Friend WithEvents txtMenuNameVN As Libs.JS_TextBox
    Friend WithEvents JS_GroupBox1 As Libs.JS_GroupBox
    Friend WithEvents txtParentName As Libs.JS_TextBox
    Friend WithEvents txtParentID As Libs.JS_TextBox
    Friend WithEvents txtMenuID As Libs.JS_TextBox
    Friend WithEvents chkIsAdd As Libs.JS_CheckBox
    Friend WithEvents chkIsLK As Libs.JS_CheckBox
    Friend WithEvents chkIsCL As Libs.JS_CheckBox
    Friend WithEvents txtRemarks As Libs.JS_TextBox
    Friend WithEvents JS_Label5 As Libs.JS_Label
    Friend WithEvents chkIsLocked As Libs.JS_CheckBox
    Friend WithEvents txtNotes As Libs.JS_TextBox
    Friend WithEvents JS_Label6 As Libs.JS_Label
    Friend WithEvents chkIsSME As Libs.JS_CheckBox
    Friend WithEvents txtMenuNameEG As Libs.JS_TextBox
    Friend WithEvents txtCZID As Libs.JS_TextBox
End Class
End Namespace
