<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OM_frmSetup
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OM_frmSetup))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.chkIsOMPrice = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsAllowOMChangeF = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsOMNonePP = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsAllowOMChangeM = New Cyvotor.Libs.JS_CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.nudiDenyOverDay = New Cyvotor.Libs.JS_NumericUpDown
        Me.nudiDenyEarlyDay = New Cyvotor.Libs.JS_NumericUpDown
        Me.chkIsColorOM = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsAllowOFQtyEditM = New Cyvotor.Libs.JS_CheckBox
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.chkIsDenyOEOverOM = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsDenyOFOverOM = New Cyvotor.Libs.JS_CheckBox
        Me.Panel1.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudiDenyOverDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiDenyEarlyDay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.Controls.Add(Me.JS_Panel1)
        Me.Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.Panel1.Location = New System.Drawing.Point(150, 33)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(427, 292)
        Me.Panel1.TabIndex = 0
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.chkIsDenyOFOverOM)
        Me.JS_Panel1.Controls.Add(Me.chkIsDenyOEOverOM)
        Me.JS_Panel1.Controls.Add(Me.chkIsOMPrice)
        Me.JS_Panel1.Controls.Add(Me.chkIsAllowOMChangeF)
        Me.JS_Panel1.Controls.Add(Me.chkIsOMNonePP)
        Me.JS_Panel1.Controls.Add(Me.chkIsAllowOMChangeM)
        Me.JS_Panel1.Controls.Add(Me.Label3)
        Me.JS_Panel1.Controls.Add(Me.Label1)
        Me.JS_Panel1.Controls.Add(Me.nudiDenyOverDay)
        Me.JS_Panel1.Controls.Add(Me.nudiDenyEarlyDay)
        Me.JS_Panel1.Controls.Add(Me.chkIsColorOM)
        Me.JS_Panel1.Controls.Add(Me.chkIsAllowOFQtyEditM)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(427, 254)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'chkIsOMPrice
        '
        Me.chkIsOMPrice.AutoSize = True
        Me.chkIsOMPrice.Location = New System.Drawing.Point(246, 8)
        Me.chkIsOMPrice.LockedEdit = True
        Me.chkIsOMPrice.Name = "chkIsOMPrice"
        Me.chkIsOMPrice.Size = New System.Drawing.Size(155, 18)
        Me.chkIsOMPrice.TabIndex = 1
        Me.chkIsOMPrice.TabStop = False
        Me.chkIsOMPrice.Text = "Sử dụng bảng giá gia công"
        Me.chkIsOMPrice.UseVisualStyleBackColor = True
        '
        'chkIsAllowOMChangeF
        '
        Me.chkIsAllowOMChangeF.AutoSize = True
        Me.chkIsAllowOMChangeF.Location = New System.Drawing.Point(20, 31)
        Me.chkIsAllowOMChangeF.LockedEdit = True
        Me.chkIsAllowOMChangeF.Name = "chkIsAllowOMChangeF"
        Me.chkIsAllowOMChangeF.Size = New System.Drawing.Size(200, 18)
        Me.chkIsAllowOMChangeF.TabIndex = 2
        Me.chkIsAllowOMChangeF.TabStop = False
        Me.chkIsAllowOMChangeF.Text = "Cho phép đổi mã TP/BTP khi lập LGC"
        Me.chkIsAllowOMChangeF.UseVisualStyleBackColor = True
        '
        'chkIsOMNonePP
        '
        Me.chkIsOMNonePP.AutoSize = True
        Me.chkIsOMNonePP.Location = New System.Drawing.Point(20, 8)
        Me.chkIsOMNonePP.LockedEdit = True
        Me.chkIsOMNonePP.Name = "chkIsOMNonePP"
        Me.chkIsOMNonePP.Size = New System.Drawing.Size(200, 18)
        Me.chkIsOMNonePP.TabIndex = 0
        Me.chkIsOMNonePP.TabStop = False
        Me.chkIsOMNonePP.Text = "Cho phép tạo LGC không qua SO/PP"
        Me.chkIsOMNonePP.UseVisualStyleBackColor = True
        '
        'chkIsAllowOMChangeM
        '
        Me.chkIsAllowOMChangeM.AutoSize = True
        Me.chkIsAllowOMChangeM.Location = New System.Drawing.Point(20, 54)
        Me.chkIsAllowOMChangeM.LockedEdit = True
        Me.chkIsAllowOMChangeM.Name = "chkIsAllowOMChangeM"
        Me.chkIsAllowOMChangeM.Size = New System.Drawing.Size(187, 18)
        Me.chkIsAllowOMChangeM.TabIndex = 3
        Me.chkIsAllowOMChangeM.TabStop = False
        Me.chkIsAllowOMChangeM.Text = "Cho phép đổi mã NVL khi lập LGC"
        Me.chkIsAllowOMChangeM.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 200)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(244, 14)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "CẤM giao hàng theo LGC TRƯỚC HẠN (>=ngày):"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 222)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(229, 14)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "CẤM giao hàng theo LGC QUÁ HẠN (>=ngày):"
        '
        'nudiDenyOverDay
        '
        Me.nudiDenyOverDay.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiDenyOverDay.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiDenyOverDay.FocusColor = System.Drawing.Color.Yellow
        Me.nudiDenyOverDay.Location = New System.Drawing.Point(311, 219)
        Me.nudiDenyOverDay.LockedEdit = True
        Me.nudiDenyOverDay.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudiDenyOverDay.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiDenyOverDay.Name = "nudiDenyOverDay"
        Me.nudiDenyOverDay.Size = New System.Drawing.Size(73, 20)
        Me.nudiDenyOverDay.TabIndex = 11
        Me.nudiDenyOverDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiDenyOverDay.ThousandsSeparator = True
        '
        'nudiDenyEarlyDay
        '
        Me.nudiDenyEarlyDay.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiDenyEarlyDay.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiDenyEarlyDay.FocusColor = System.Drawing.Color.Yellow
        Me.nudiDenyEarlyDay.Location = New System.Drawing.Point(311, 197)
        Me.nudiDenyEarlyDay.LockedEdit = True
        Me.nudiDenyEarlyDay.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudiDenyEarlyDay.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiDenyEarlyDay.Name = "nudiDenyEarlyDay"
        Me.nudiDenyEarlyDay.Size = New System.Drawing.Size(73, 20)
        Me.nudiDenyEarlyDay.TabIndex = 9
        Me.nudiDenyEarlyDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiDenyEarlyDay.ThousandsSeparator = True
        '
        'chkIsColorOM
        '
        Me.chkIsColorOM.AutoSize = True
        Me.chkIsColorOM.Location = New System.Drawing.Point(20, 100)
        Me.chkIsColorOM.LockedEdit = True
        Me.chkIsColorOM.Name = "chkIsColorOM"
        Me.chkIsColorOM.Size = New System.Drawing.Size(183, 18)
        Me.chkIsColorOM.TabIndex = 5
        Me.chkIsColorOM.TabStop = False
        Me.chkIsColorOM.Text = "Sử dụng cảnh báo màu cho LGC"
        Me.chkIsColorOM.UseVisualStyleBackColor = True
        '
        'chkIsAllowOFQtyEditM
        '
        Me.chkIsAllowOFQtyEditM.AutoSize = True
        Me.chkIsAllowOFQtyEditM.Location = New System.Drawing.Point(20, 77)
        Me.chkIsAllowOFQtyEditM.LockedEdit = True
        Me.chkIsAllowOFQtyEditM.Name = "chkIsAllowOFQtyEditM"
        Me.chkIsAllowOFQtyEditM.Size = New System.Drawing.Size(330, 18)
        Me.chkIsAllowOFQtyEditM.TabIndex = 4
        Me.chkIsAllowOFQtyEditM.TabStop = False
        Me.chkIsAllowOFQtyEditM.Text = "Cho phép sửa số lượng NVL trong phiếu Nhận TP/BTP gia công"
        Me.chkIsAllowOFQtyEditM.UseVisualStyleBackColor = True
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
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 266)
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
        'chkIsDenyOEOverOM
        '
        Me.chkIsDenyOEOverOM.AutoSize = True
        Me.chkIsDenyOEOverOM.Location = New System.Drawing.Point(20, 123)
        Me.chkIsDenyOEOverOM.LockedEdit = True
        Me.chkIsDenyOEOverOM.Name = "chkIsDenyOEOverOM"
        Me.chkIsDenyOEOverOM.Size = New System.Drawing.Size(315, 18)
        Me.chkIsDenyOEOverOM.TabIndex = 6
        Me.chkIsDenyOEOverOM.TabStop = False
        Me.chkIsDenyOEOverOM.Text = "Cấm xuất NVL quá số lượng LGC + % Dung sai + % Hao hụt"
        Me.chkIsDenyOEOverOM.UseVisualStyleBackColor = True
        '
        'chkIsDenyOFOverOM
        '
        Me.chkIsDenyOFOverOM.AutoSize = True
        Me.chkIsDenyOFOverOM.Location = New System.Drawing.Point(20, 146)
        Me.chkIsDenyOFOverOM.LockedEdit = True
        Me.chkIsDenyOFOverOM.Name = "chkIsDenyOFOverOM"
        Me.chkIsDenyOFOverOM.Size = New System.Drawing.Size(269, 18)
        Me.chkIsDenyOFOverOM.TabIndex = 7
        Me.chkIsDenyOFOverOM.TabStop = False
        Me.chkIsDenyOFOverOM.Text = "Cấm nhập TP/BTP quá số lượng LGC + % Dung sai"
        Me.chkIsDenyOFOverOM.UseVisualStyleBackColor = True
        '
        'OM_frmSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 474)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "OM_frmSetup"
        Me.Text = "Thiết lập thông số"
        Me.Panel1.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        CType(Me.nudiDenyOverDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiDenyEarlyDay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudiDenyOverDay As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents chkIsAllowOFQtyEditM As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsColorOM As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents nudiDenyEarlyDay As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkIsOMNonePP As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsAllowOMChangeM As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsAllowOMChangeF As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsOMPrice As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsDenyOFOverOM As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsDenyOEOverOM As Cyvotor.Libs.JS_CheckBox
End Class
