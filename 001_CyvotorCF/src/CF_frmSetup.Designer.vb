<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CF_frmSetup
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

        Me.chkIsColor = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsItemSize = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsLocation = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsLot = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsSeri = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsViewUM = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsVolQty = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsPkgQty = New Cyvotor.Libs.JS_CheckBox()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.nudDecQty = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.nudDecPrice = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        '
        '
        'chkIsColor
        '
        Me.chkIsColor.AutoSize = True
        Me.chkIsColor.Location = New System.Drawing.Point(12, 13)
        Me.chkIsColor.LockedEdit = True
        Me.chkIsColor.Name = "chkIsColor"
        Me.chkIsColor.Size = New System.Drawing.Size(97, 18)
        Me.chkIsColor.TabIndex = 0
        Me.chkIsColor.TabStop = False
        Me.chkIsColor.Text = "Quản lý màu"
        Me.chkIsColor.UseVisualStyleBackColor = True
        '
        'chkIsItemSize
        '
        Me.chkIsItemSize.AutoSize = True
        Me.chkIsItemSize.Location = New System.Drawing.Point(115, 13)
        Me.chkIsItemSize.LockedEdit = True
        Me.chkIsItemSize.Name = "chkIsItemSize"
        Me.chkIsItemSize.Size = New System.Drawing.Size(104, 18)
        Me.chkIsItemSize.TabIndex = 1
        Me.chkIsItemSize.TabStop = False
        Me.chkIsItemSize.Text = "Quản lý Size"
        Me.chkIsItemSize.UseVisualStyleBackColor = True
        '
        'chkIsLocation
        '
        Me.chkIsLocation.AutoSize = True
        Me.chkIsLocation.Location = New System.Drawing.Point(225, 13)
        Me.chkIsLocation.LockedEdit = True
        Me.chkIsLocation.Name = "chkIsLocation"
        Me.chkIsLocation.Size = New System.Drawing.Size(118, 18)
        Me.chkIsLocation.TabIndex = 2
        Me.chkIsLocation.TabStop = False
        Me.chkIsLocation.Text = "Quản lý vị trí"
        Me.chkIsLocation.UseVisualStyleBackColor = True
        '
        'chkIsLot
        '
        Me.chkIsLot.AutoSize = True
        Me.chkIsLot.Location = New System.Drawing.Point(12, 35)
        Me.chkIsLot.LockedEdit = True
        Me.chkIsLot.Name = "chkIsLot"
        Me.chkIsLot.Size = New System.Drawing.Size(90, 18)
        Me.chkIsLot.TabIndex = 3
        Me.chkIsLot.TabStop = False
        Me.chkIsLot.Text = "Quản lý Lô"
        Me.chkIsLot.UseVisualStyleBackColor = True
        '
        'chkIsSeri
        '
        Me.chkIsSeri.AutoSize = True
        Me.chkIsSeri.Location = New System.Drawing.Point(108, 35)
        Me.chkIsSeri.LockedEdit = True
        Me.chkIsSeri.Name = "chkIsSeri"
        Me.chkIsSeri.Size = New System.Drawing.Size(139, 18)
        Me.chkIsSeri.TabIndex = 4
        Me.chkIsSeri.TabStop = False
        Me.chkIsSeri.Text = "Quản lý Seri/Imei"
        Me.chkIsSeri.UseVisualStyleBackColor = True
        '
        'chkIsViewUM
        '
        Me.chkIsViewUM.AutoSize = True
        Me.chkIsViewUM.Location = New System.Drawing.Point(253, 35)
        Me.chkIsViewUM.LockedEdit = True
        Me.chkIsViewUM.Name = "chkIsViewUM"
        Me.chkIsViewUM.Size = New System.Drawing.Size(230, 18)
        Me.chkIsViewUM.TabIndex = 5
        Me.chkIsViewUM.TabStop = False
        Me.chkIsViewUM.Text = "Hiển thị danh sách đơn vị tính"
        Me.chkIsViewUM.UseVisualStyleBackColor = True
        '
        'chkIsVolQty
        '
        Me.chkIsVolQty.AutoSize = True
        Me.chkIsVolQty.Location = New System.Drawing.Point(12, 57)
        Me.chkIsVolQty.LockedEdit = True
        Me.chkIsVolQty.Name = "chkIsVolQty"
        Me.chkIsVolQty.Size = New System.Drawing.Size(146, 18)
        Me.chkIsVolQty.TabIndex = 6
        Me.chkIsVolQty.TabStop = False
        Me.chkIsVolQty.Text = "Dùng ĐVT tồn kho 2"
        Me.chkIsVolQty.UseVisualStyleBackColor = True
        '
        'chkIsPkgQty
        '
        Me.chkIsPkgQty.AutoSize = True
        Me.chkIsPkgQty.Location = New System.Drawing.Point(164, 57)
        Me.chkIsPkgQty.LockedEdit = True
        Me.chkIsPkgQty.Name = "chkIsPkgQty"
        Me.chkIsPkgQty.Size = New System.Drawing.Size(146, 18)
        Me.chkIsPkgQty.TabIndex = 7
        Me.chkIsPkgQty.TabStop = False
        Me.chkIsPkgQty.Text = "Dùng ĐVT tồn kho 3"
        Me.chkIsPkgQty.UseVisualStyleBackColor = True
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.Location = New System.Drawing.Point(12, 78)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(130, 20)
        Me.JS_Label1.TabIndex = 8
        Me.JS_Label1.Text = "Số lẻ số lượng:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'nudDecQty
        '
        Me.nudDecQty.DecimalPlaces = 0
        Me.nudDecQty.Location = New System.Drawing.Point(146, 78)
        Me.nudDecQty.LockedEdit = True
        Me.nudDecQty.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nudDecQty.Name = "nudDecQty"
        Me.nudDecQty.Size = New System.Drawing.Size(60, 20)
        Me.nudDecQty.TabIndex = 9
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.Location = New System.Drawing.Point(12, 100)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(130, 20)
        Me.JS_Label2.TabIndex = 10
        Me.JS_Label2.Text = "Số lẻ đơn giá:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'nudDecPrice
        '
        Me.nudDecPrice.DecimalPlaces = 0
        Me.nudDecPrice.Location = New System.Drawing.Point(146, 100)
        Me.nudDecPrice.LockedEdit = True
        Me.nudDecPrice.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nudDecPrice.Name = "nudDecPrice"
        Me.nudDecPrice.Size = New System.Drawing.Size(60, 20)
        Me.nudDecPrice.TabIndex = 11
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddText = "&Thêm"
        Me.JS_ActionBar1.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBar1.BarVisible = True
        Me.JS_ActionBar1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_ActionBar1.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_ActionBar1.CloseText = "Đó&ng"
        Me.JS_ActionBar1.DelText = "&Xóa"
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.Size = New System.Drawing.Size(760, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 2
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.AddVisible = False
        Me.JS_ActionBar1.DelVisible = False
        Me.JS_ActionBar1.PrintVisible = False
        '
        'JS_Panel1
        '
        Me.JS_Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkIsColor, Me.chkIsItemSize, Me.chkIsLocation, Me.chkIsLot, _
            Me.chkIsSeri, Me.chkIsViewUM, Me.chkIsVolQty, Me.chkIsPkgQty, Me.JS_Label1, Me.nudDecQty, Me.JS_Label2, Me.nudDecPrice})
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.TabIndex = 4
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.JS_Panel1)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.JS_ActionBar1)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Name = "Panel2"
        Me.Panel2.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(760, 5)
        Me.Label3.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(760, 5)
        Me.Label2.TabIndex = 1
        '
        'CF_frmSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(766, 480)
        Me.Controls.Add(Me.Panel2)
        Me.KeyPreview = True
        Me.Name = "CF_frmSetup"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Status = CType(3, Byte)
        Me.Text = "Setup"
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents chkIsColor As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsItemSize As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsLocation As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsLot As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsSeri As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsViewUM As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsVolQty As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsPkgQty As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudDecQty As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudDecPrice As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
