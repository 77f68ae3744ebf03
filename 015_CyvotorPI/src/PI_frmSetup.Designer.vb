<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PI_frmSetup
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PI_frmSetup))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.JS_Panel1 = New Libs.JS_Panel()
        Me.chkIsPOClosedBySO = New Libs.JS_CheckBox()
        Me.chkIsBuyPrice = New Libs.JS_CheckBox()
        Me.chkIsColorPR = New Libs.JS_CheckBox()
        Me.nudiDenyEarlyDay = New Libs.JS_NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkIsColorPO = New Libs.JS_CheckBox()
        Me.nudiDenyOverDay = New Libs.JS_NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkIsPOAutoClose = New Libs.JS_CheckBox()
        Me.chkIsPRAutoClose = New Libs.JS_CheckBox()
        Me.JS_ActionBar1 = New Libs.JS_ActionBar()
        Me.chkIsDenyPIOverPO = New Libs.JS_CheckBox()
        Me.Panel1.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudiDenyEarlyDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiDenyOverDay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.Controls.Add(Me.JS_Panel1)
        Me.Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.Panel1.Location = New System.Drawing.Point(150, 33)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(427, 289)
        Me.Panel1.TabIndex = 0
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.chkIsDenyPIOverPO)
        Me.JS_Panel1.Controls.Add(Me.chkIsPOClosedBySO)
        Me.JS_Panel1.Controls.Add(Me.chkIsBuyPrice)
        Me.JS_Panel1.Controls.Add(Me.chkIsColorPR)
        Me.JS_Panel1.Controls.Add(Me.nudiDenyEarlyDay)
        Me.JS_Panel1.Controls.Add(Me.Label3)
        Me.JS_Panel1.Controls.Add(Me.chkIsColorPO)
        Me.JS_Panel1.Controls.Add(Me.nudiDenyOverDay)
        Me.JS_Panel1.Controls.Add(Me.Label1)
        Me.JS_Panel1.Controls.Add(Me.chkIsPOAutoClose)
        Me.JS_Panel1.Controls.Add(Me.chkIsPRAutoClose)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(427, 254)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'chkIsPOClosedBySO
        '
        Me.chkIsPOClosedBySO.AutoSize = True
        Me.chkIsPOClosedBySO.Location = New System.Drawing.Point(20, 57)
        Me.chkIsPOClosedBySO.LockedEdit = True
        Me.chkIsPOClosedBySO.Name = "chkIsPOClosedBySO"
        Me.chkIsPOClosedBySO.Size = New System.Drawing.Size(237, 18)
        Me.chkIsPOClosedBySO.TabIndex = 2
        Me.chkIsPOClosedBySO.TabStop = False
        Me.chkIsPOClosedBySO.Text = "Tự động đóng Đơn đặt hàng theo Đơn hàng"
        Me.chkIsPOClosedBySO.UseVisualStyleBackColor = True
        '
        'chkIsBuyPrice
        '
        Me.chkIsBuyPrice.AutoSize = True
        Me.chkIsBuyPrice.Location = New System.Drawing.Point(20, 126)
        Me.chkIsBuyPrice.LockedEdit = True
        Me.chkIsBuyPrice.Name = "chkIsBuyPrice"
        Me.chkIsBuyPrice.Size = New System.Drawing.Size(190, 18)
        Me.chkIsBuyPrice.TabIndex = 5
        Me.chkIsBuyPrice.TabStop = False
        Me.chkIsBuyPrice.Text = "Sử dụng chính sách giá mua hàng"
        Me.chkIsBuyPrice.UseVisualStyleBackColor = True
        '
        'chkIsColorPR
        '
        Me.chkIsColorPR.AutoSize = True
        Me.chkIsColorPR.Location = New System.Drawing.Point(20, 80)
        Me.chkIsColorPR.LockedEdit = True
        Me.chkIsColorPR.Name = "chkIsColorPR"
        Me.chkIsColorPR.Size = New System.Drawing.Size(253, 18)
        Me.chkIsColorPR.TabIndex = 3
        Me.chkIsColorPR.TabStop = False
        Me.chkIsColorPR.Text = "Sử dụng cảnh báo Màu cho Yêu cầu mua hàng"
        Me.chkIsColorPR.UseVisualStyleBackColor = True
        '
        'nudiDenyEarlyDay
        '
        Me.nudiDenyEarlyDay.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiDenyEarlyDay.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiDenyEarlyDay.FocusColor = System.Drawing.Color.Yellow
        Me.nudiDenyEarlyDay.Location = New System.Drawing.Point(311, 177)
        Me.nudiDenyEarlyDay.LockedEdit = True
        Me.nudiDenyEarlyDay.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudiDenyEarlyDay.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiDenyEarlyDay.Name = "nudiDenyEarlyDay"
        Me.nudiDenyEarlyDay.Size = New System.Drawing.Size(73, 20)
        Me.nudiDenyEarlyDay.TabIndex = 7
        Me.nudiDenyEarlyDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiDenyEarlyDay.ThousandsSeparator = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 180)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(281, 14)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "CẤM nhận hàng cho PO khi nhận TRƯỚC HẠN (>=ngày):"
        '
        'chkIsColorPO
        '
        Me.chkIsColorPO.AutoSize = True
        Me.chkIsColorPO.Location = New System.Drawing.Point(20, 103)
        Me.chkIsColorPO.LockedEdit = True
        Me.chkIsColorPO.Name = "chkIsColorPO"
        Me.chkIsColorPO.Size = New System.Drawing.Size(228, 18)
        Me.chkIsColorPO.TabIndex = 4
        Me.chkIsColorPO.TabStop = False
        Me.chkIsColorPO.Text = "Sử dụng cảnh báo Màu cho Đơn đặt hàng"
        Me.chkIsColorPO.UseVisualStyleBackColor = True
        '
        'nudiDenyOverDay
        '
        Me.nudiDenyOverDay.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiDenyOverDay.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiDenyOverDay.FocusColor = System.Drawing.Color.Yellow
        Me.nudiDenyOverDay.Location = New System.Drawing.Point(311, 199)
        Me.nudiDenyOverDay.LockedEdit = True
        Me.nudiDenyOverDay.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudiDenyOverDay.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiDenyOverDay.Name = "nudiDenyOverDay"
        Me.nudiDenyOverDay.Size = New System.Drawing.Size(73, 20)
        Me.nudiDenyOverDay.TabIndex = 9
        Me.nudiDenyOverDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiDenyOverDay.ThousandsSeparator = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 202)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(266, 14)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "CẤM nhận hàng cho PO khi nhận QUÁ HẠN (>=ngày):"
        '
        'chkIsPOAutoClose
        '
        Me.chkIsPOAutoClose.AutoSize = True
        Me.chkIsPOAutoClose.Location = New System.Drawing.Point(20, 34)
        Me.chkIsPOAutoClose.LockedEdit = True
        Me.chkIsPOAutoClose.Name = "chkIsPOAutoClose"
        Me.chkIsPOAutoClose.Size = New System.Drawing.Size(247, 18)
        Me.chkIsPOAutoClose.TabIndex = 1
        Me.chkIsPOAutoClose.TabStop = False
        Me.chkIsPOAutoClose.Text = "Tự động đóng Đơn đặt hàng khi nhận đủ hàng"
        Me.chkIsPOAutoClose.UseVisualStyleBackColor = True
        '
        'chkIsPRAutoClose
        '
        Me.chkIsPRAutoClose.AutoSize = True
        Me.chkIsPRAutoClose.Location = New System.Drawing.Point(20, 11)
        Me.chkIsPRAutoClose.LockedEdit = True
        Me.chkIsPRAutoClose.Name = "chkIsPRAutoClose"
        Me.chkIsPRAutoClose.Size = New System.Drawing.Size(263, 18)
        Me.chkIsPRAutoClose.TabIndex = 0
        Me.chkIsPRAutoClose.TabStop = False
        Me.chkIsPRAutoClose.Text = "Tự động đóng Yêu cầu mua hàng khi đặt đủ hàng"
        Me.chkIsPRAutoClose.UseVisualStyleBackColor = True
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
        Me.JS_ActionBar1.Group1Alignment = Libs.JS_eItemAlignment.Left
        Me.JS_ActionBar1.Group2Alignment = Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 263)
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
        Me.JS_ActionBar1.TabIndex = 1
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'chkIsDenyPIOverPO
        '
        Me.chkIsDenyPIOverPO.AutoSize = True
        Me.chkIsDenyPIOverPO.Location = New System.Drawing.Point(20, 149)
        Me.chkIsDenyPIOverPO.LockedEdit = True
        Me.chkIsDenyPIOverPO.Name = "chkIsDenyPIOverPO"
        Me.chkIsDenyPIOverPO.Size = New System.Drawing.Size(252, 18)
        Me.chkIsDenyPIOverPO.TabIndex = 10
        Me.chkIsDenyPIOverPO.TabStop = False
        Me.chkIsDenyPIOverPO.Text = "Cấm nhận hàng quá số lượng đặt + % dung sai"
        Me.chkIsDenyPIOverPO.UseVisualStyleBackColor = True
        '
        'PI_frmSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 474)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "PI_frmSetup"
        Me.Text = "Thiết lập thông số"
        Me.Panel1.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        CType(Me.nudiDenyEarlyDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiDenyOverDay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_Panel1 As Libs.JS_Panel
    Friend WithEvents JS_ActionBar1 As Libs.JS_ActionBar
    Friend WithEvents chkIsPOAutoClose As Libs.JS_CheckBox
    Friend WithEvents chkIsPRAutoClose As Libs.JS_CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudiDenyOverDay As Libs.JS_NumericUpDown
    Friend WithEvents chkIsColorPO As Libs.JS_CheckBox
    Friend WithEvents nudiDenyEarlyDay As Libs.JS_NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkIsColorPR As Libs.JS_CheckBox
    Friend WithEvents chkIsBuyPrice As Libs.JS_CheckBox
    Friend WithEvents chkIsPOClosedBySO As Libs.JS_CheckBox
    Friend WithEvents chkIsDenyPIOverPO As Libs.JS_CheckBox
End Class
