<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CB_frmSetup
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CB_frmSetup))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.cmbDiscAcctID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.chkIsDRAutoClose = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsDPAutoClose = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsAllowOverDR = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsAllowOverDP = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsDebtARLessZero = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsDebtAPLessZero = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsCBLessZero = New Cyvotor.Libs.JS_CheckBox()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.chkIsShift = New Cyvotor.Libs.JS_CheckBox()
        Me.Panel1.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.Controls.Add(Me.JS_Panel1)
        Me.Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.Panel1.Location = New System.Drawing.Point(150, 33)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(427, 296)
        Me.Panel1.TabIndex = 0
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.chkIsShift)
        Me.JS_Panel1.Controls.Add(Me.cmbDiscAcctID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Controls.Add(Me.chkIsDRAutoClose)
        Me.JS_Panel1.Controls.Add(Me.chkIsDPAutoClose)
        Me.JS_Panel1.Controls.Add(Me.chkIsAllowOverDR)
        Me.JS_Panel1.Controls.Add(Me.chkIsAllowOverDP)
        Me.JS_Panel1.Controls.Add(Me.chkIsDebtARLessZero)
        Me.JS_Panel1.Controls.Add(Me.chkIsDebtAPLessZero)
        Me.JS_Panel1.Controls.Add(Me.chkIsCBLessZero)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(427, 264)
        Me.JS_Panel1.TabIndex = 1
        Me.JS_Panel1.Value = 0
        '
        'cmbDiscAcctID
        '
        Me.cmbDiscAcctID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbDiscAcctID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDiscAcctID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbDiscAcctID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDiscAcctID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDiscAcctID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbDiscAcctID.Border.Class = "TextBoxBorder"
        Me.cmbDiscAcctID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbDiscAcctID.Cached = Nothing
        Me.cmbDiscAcctID.CacheID = Nothing
        Me.cmbDiscAcctID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbDiscAcctID.ColumnHeadersVisible = True
        Me.cmbDiscAcctID.ColumnShow = CType(2, Byte)
        Me.cmbDiscAcctID.FillterVisible = False
        Me.cmbDiscAcctID.FocusHighlightEnabled = True
        Me.cmbDiscAcctID.iAllow = CType(0, Byte)
        Me.cmbDiscAcctID.iOption = CType(0, Byte)
        Me.cmbDiscAcctID.IsASCII = True
        Me.cmbDiscAcctID.IsEmbed = False
        Me.cmbDiscAcctID.IsUseSP = False
        Me.cmbDiscAcctID.Location = New System.Drawing.Point(225, 231)
        Me.cmbDiscAcctID.LockedEdit = True
        Me.cmbDiscAcctID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbDiscAcctID.Name = "cmbDiscAcctID"
        Me.cmbDiscAcctID.PreventEnterBeep = True
        Me.cmbDiscAcctID.RowHeadersVisible = True
        Me.cmbDiscAcctID.SelectedIndex = -1
        Me.cmbDiscAcctID.SelectedValue = ""
        Me.cmbDiscAcctID.Size = New System.Drawing.Size(100, 20)
        Me.cmbDiscAcctID.SQLSearchID = Nothing
        Me.cmbDiscAcctID.SQLTableName = ""
        Me.cmbDiscAcctID.SQLValueMember = Nothing
        Me.cmbDiscAcctID.TabIndex = 8
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(20, 231)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(203, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 7
        Me.JS_Label1.Text = "Tài khoản chi phí chiết khấu thanh toán:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'chkIsDRAutoClose
        '
        Me.chkIsDRAutoClose.AutoSize = True
        Me.chkIsDRAutoClose.Location = New System.Drawing.Point(20, 153)
        Me.chkIsDRAutoClose.LockedEdit = True
        Me.chkIsDRAutoClose.Name = "chkIsDRAutoClose"
        Me.chkIsDRAutoClose.Size = New System.Drawing.Size(235, 18)
        Me.chkIsDRAutoClose.TabIndex = 6
        Me.chkIsDRAutoClose.TabStop = False
        Me.chkIsDRAutoClose.Text = "Tự động đóng Đề nghị thu khi đã thu đủ tiền"
        Me.chkIsDRAutoClose.UseVisualStyleBackColor = True
        '
        'chkIsDPAutoClose
        '
        Me.chkIsDPAutoClose.AutoSize = True
        Me.chkIsDPAutoClose.Location = New System.Drawing.Point(20, 130)
        Me.chkIsDPAutoClose.LockedEdit = True
        Me.chkIsDPAutoClose.Name = "chkIsDPAutoClose"
        Me.chkIsDPAutoClose.Size = New System.Drawing.Size(234, 18)
        Me.chkIsDPAutoClose.TabIndex = 5
        Me.chkIsDPAutoClose.TabStop = False
        Me.chkIsDPAutoClose.Text = "Tự động đóng Đề xuất chi khi đã chi đủ tiền"
        Me.chkIsDPAutoClose.UseVisualStyleBackColor = True
        '
        'chkIsAllowOverDR
        '
        Me.chkIsAllowOverDR.AutoSize = True
        Me.chkIsAllowOverDR.Location = New System.Drawing.Point(20, 107)
        Me.chkIsAllowOverDR.LockedEdit = True
        Me.chkIsAllowOverDR.Name = "chkIsAllowOverDR"
        Me.chkIsAllowOverDR.Size = New System.Drawing.Size(234, 18)
        Me.chkIsAllowOverDR.TabIndex = 4
        Me.chkIsAllowOverDR.TabStop = False
        Me.chkIsAllowOverDR.Text = "Cho phép thu nhiều hơn số tiền Đề nghị thu"
        Me.chkIsAllowOverDR.UseVisualStyleBackColor = True
        '
        'chkIsAllowOverDP
        '
        Me.chkIsAllowOverDP.AutoSize = True
        Me.chkIsAllowOverDP.Location = New System.Drawing.Point(20, 84)
        Me.chkIsAllowOverDP.LockedEdit = True
        Me.chkIsAllowOverDP.Name = "chkIsAllowOverDP"
        Me.chkIsAllowOverDP.Size = New System.Drawing.Size(233, 18)
        Me.chkIsAllowOverDP.TabIndex = 3
        Me.chkIsAllowOverDP.TabStop = False
        Me.chkIsAllowOverDP.Text = "Cho phép chi nhiều hơn số tiền Đề xuất chi"
        Me.chkIsAllowOverDP.UseVisualStyleBackColor = True
        '
        'chkIsDebtARLessZero
        '
        Me.chkIsDebtARLessZero.AutoSize = True
        Me.chkIsDebtARLessZero.Location = New System.Drawing.Point(20, 61)
        Me.chkIsDebtARLessZero.LockedEdit = True
        Me.chkIsDebtARLessZero.Name = "chkIsDebtARLessZero"
        Me.chkIsDebtARLessZero.Size = New System.Drawing.Size(273, 18)
        Me.chkIsDebtARLessZero.TabIndex = 2
        Me.chkIsDebtARLessZero.TabStop = False
        Me.chkIsDebtARLessZero.Text = "Cho phép thu quá số dư chứng từ công nợ phải thu"
        Me.chkIsDebtARLessZero.UseVisualStyleBackColor = True
        '
        'chkIsDebtAPLessZero
        '
        Me.chkIsDebtAPLessZero.AutoSize = True
        Me.chkIsDebtAPLessZero.Location = New System.Drawing.Point(20, 38)
        Me.chkIsDebtAPLessZero.LockedEdit = True
        Me.chkIsDebtAPLessZero.Name = "chkIsDebtAPLessZero"
        Me.chkIsDebtAPLessZero.Size = New System.Drawing.Size(270, 18)
        Me.chkIsDebtAPLessZero.TabIndex = 1
        Me.chkIsDebtAPLessZero.TabStop = False
        Me.chkIsDebtAPLessZero.Text = "Cho phép chi quá số dư chứng từ công nợ phải trả"
        Me.chkIsDebtAPLessZero.UseVisualStyleBackColor = True
        '
        'chkIsCBLessZero
        '
        Me.chkIsCBLessZero.AutoSize = True
        Me.chkIsCBLessZero.Location = New System.Drawing.Point(20, 15)
        Me.chkIsCBLessZero.LockedEdit = True
        Me.chkIsCBLessZero.Name = "chkIsCBLessZero"
        Me.chkIsCBLessZero.Size = New System.Drawing.Size(178, 18)
        Me.chkIsCBLessZero.TabIndex = 0
        Me.chkIsCBLessZero.TabStop = False
        Me.chkIsCBLessZero.Text = "Cho phép chi âm tiền (TM && NH)"
        Me.chkIsCBLessZero.UseVisualStyleBackColor = True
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
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 270)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(427, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 0
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'chkIsShift
        '
        Me.chkIsShift.AutoSize = True
        Me.chkIsShift.Location = New System.Drawing.Point(20, 176)
        Me.chkIsShift.LockedEdit = True
        Me.chkIsShift.Name = "chkIsShift"
        Me.chkIsShift.Size = New System.Drawing.Size(180, 18)
        Me.chkIsShift.TabIndex = 9
        Me.chkIsShift.TabStop = False
        Me.chkIsShift.Text = "Quản lý thu/chi theo Ca làm việc"
        Me.chkIsShift.UseVisualStyleBackColor = True
        '
        'CB_frmSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 474)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "CB_frmSetup"
        Me.Text = "Thiết lập thông số"
        Me.Panel1.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents chkIsDRAutoClose As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsDPAutoClose As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsAllowOverDR As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsAllowOverDP As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsDebtARLessZero As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsDebtAPLessZero As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsCBLessZero As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents cmbDiscAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsShift As Cyvotor.Libs.JS_CheckBox
End Class
