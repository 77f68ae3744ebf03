<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PM_frmSetup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PM_frmSetup))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.chkIsAllowLessZero = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsPMDPlusScrapPer = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsDenyMEOverPM = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsDenyPFOverPM = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsDenyPPOverSO = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsDenyPMOverPP = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsDetailM2F = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsNoneCheckMI = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsPMClosedSO = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsPPClosedSO = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsPBClosedSO = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsNoneM = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsPPNoneSO = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsPP2PM4PF = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsAllowPMChangeF = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsPMNonePP = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsAllowPMChangeM = New Cyvotor.Libs.JS_CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nudiDenyOverDay = New Cyvotor.Libs.JS_NumericUpDown()
        Me.nudiDenyEarlyDay = New Cyvotor.Libs.JS_NumericUpDown()
        Me.chkIsColorPM = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsColorPP = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsPMAutoClose = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsPPAutoClose = New Cyvotor.Libs.JS_CheckBox()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nudPMJ = New Cyvotor.Libs.JS_NumericUpDown()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudiDenyOverDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiDenyEarlyDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPMJ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.Controls.Add(Me.JS_Panel1)
        Me.Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.Panel1.Location = New System.Drawing.Point(95, 14)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(613, 422)
        Me.Panel1.TabIndex = 0
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.Label2)
        Me.JS_Panel1.Controls.Add(Me.nudPMJ)
        Me.JS_Panel1.Controls.Add(Me.chkIsAllowLessZero)
        Me.JS_Panel1.Controls.Add(Me.chkIsPMDPlusScrapPer)
        Me.JS_Panel1.Controls.Add(Me.chkIsDenyMEOverPM)
        Me.JS_Panel1.Controls.Add(Me.chkIsDenyPFOverPM)
        Me.JS_Panel1.Controls.Add(Me.chkIsDenyPPOverSO)
        Me.JS_Panel1.Controls.Add(Me.chkIsDenyPMOverPP)
        Me.JS_Panel1.Controls.Add(Me.chkIsDetailM2F)
        Me.JS_Panel1.Controls.Add(Me.chkIsNoneCheckMI)
        Me.JS_Panel1.Controls.Add(Me.chkIsPMClosedSO)
        Me.JS_Panel1.Controls.Add(Me.chkIsPPClosedSO)
        Me.JS_Panel1.Controls.Add(Me.chkIsPBClosedSO)
        Me.JS_Panel1.Controls.Add(Me.chkIsNoneM)
        Me.JS_Panel1.Controls.Add(Me.chkIsPPNoneSO)
        Me.JS_Panel1.Controls.Add(Me.chkIsPP2PM4PF)
        Me.JS_Panel1.Controls.Add(Me.chkIsAllowPMChangeF)
        Me.JS_Panel1.Controls.Add(Me.chkIsPMNonePP)
        Me.JS_Panel1.Controls.Add(Me.chkIsAllowPMChangeM)
        Me.JS_Panel1.Controls.Add(Me.Label3)
        Me.JS_Panel1.Controls.Add(Me.Label1)
        Me.JS_Panel1.Controls.Add(Me.nudiDenyOverDay)
        Me.JS_Panel1.Controls.Add(Me.nudiDenyEarlyDay)
        Me.JS_Panel1.Controls.Add(Me.chkIsColorPM)
        Me.JS_Panel1.Controls.Add(Me.chkIsColorPP)
        Me.JS_Panel1.Controls.Add(Me.chkIsPMAutoClose)
        Me.JS_Panel1.Controls.Add(Me.chkIsPPAutoClose)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(613, 390)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'chkIsAllowLessZero
        '
        Me.chkIsAllowLessZero.AutoSize = True
        Me.chkIsAllowLessZero.Location = New System.Drawing.Point(358, 153)
        Me.chkIsAllowLessZero.LockedEdit = True
        Me.chkIsAllowLessZero.Name = "chkIsAllowLessZero"
        Me.chkIsAllowLessZero.Size = New System.Drawing.Size(193, 18)
        Me.chkIsAllowLessZero.TabIndex = 33
        Me.chkIsAllowLessZero.TabStop = False
        Me.chkIsAllowLessZero.Text = "Cho phép Sử dụng âm NL của LSX"
        Me.chkIsAllowLessZero.UseVisualStyleBackColor = True
        '
        'chkIsPMDPlusScrapPer
        '
        Me.chkIsPMDPlusScrapPer.AutoSize = True
        Me.chkIsPMDPlusScrapPer.Location = New System.Drawing.Point(358, 176)
        Me.chkIsPMDPlusScrapPer.LockedEdit = True
        Me.chkIsPMDPlusScrapPer.Name = "chkIsPMDPlusScrapPer"
        Me.chkIsPMDPlusScrapPer.Size = New System.Drawing.Size(249, 18)
        Me.chkIsPMDPlusScrapPer.TabIndex = 32
        Me.chkIsPMDPlusScrapPer.TabStop = False
        Me.chkIsPMDPlusScrapPer.Text = "Tính NL sử dụng bao gồm % dung sai/hư hỏng"
        Me.chkIsPMDPlusScrapPer.UseVisualStyleBackColor = True
        '
        'chkIsDenyMEOverPM
        '
        Me.chkIsDenyMEOverPM.AutoSize = True
        Me.chkIsDenyMEOverPM.Location = New System.Drawing.Point(176, 282)
        Me.chkIsDenyMEOverPM.LockedEdit = True
        Me.chkIsDenyMEOverPM.Name = "chkIsDenyMEOverPM"
        Me.chkIsDenyMEOverPM.Size = New System.Drawing.Size(314, 18)
        Me.chkIsDenyMEOverPM.TabIndex = 31
        Me.chkIsDenyMEOverPM.TabStop = False
        Me.chkIsDenyMEOverPM.Text = "Cấm xuất NVL quá số lượng LSX + % Dung sai + % Hao hụt"
        Me.chkIsDenyMEOverPM.UseVisualStyleBackColor = True
        '
        'chkIsDenyPFOverPM
        '
        Me.chkIsDenyPFOverPM.AutoSize = True
        Me.chkIsDenyPFOverPM.Location = New System.Drawing.Point(176, 305)
        Me.chkIsDenyPFOverPM.LockedEdit = True
        Me.chkIsDenyPFOverPM.Name = "chkIsDenyPFOverPM"
        Me.chkIsDenyPFOverPM.Size = New System.Drawing.Size(288, 18)
        Me.chkIsDenyPFOverPM.TabIndex = 30
        Me.chkIsDenyPFOverPM.TabStop = False
        Me.chkIsDenyPFOverPM.Text = "Cấm nhập kho TP/BTP quá số lượng LSX + % Dung sai"
        Me.chkIsDenyPFOverPM.UseVisualStyleBackColor = True
        '
        'chkIsDenyPPOverSO
        '
        Me.chkIsDenyPPOverSO.AutoSize = True
        Me.chkIsDenyPPOverSO.Location = New System.Drawing.Point(176, 236)
        Me.chkIsDenyPPOverSO.LockedEdit = True
        Me.chkIsDenyPPOverSO.Name = "chkIsDenyPPOverSO"
        Me.chkIsDenyPPOverSO.Size = New System.Drawing.Size(280, 18)
        Me.chkIsDenyPPOverSO.TabIndex = 28
        Me.chkIsDenyPPOverSO.TabStop = False
        Me.chkIsDenyPPOverSO.Text = "Cấm lập KHSX quá số lượng Đơn hàng + % Dung sai"
        Me.chkIsDenyPPOverSO.UseVisualStyleBackColor = True
        '
        'chkIsDenyPMOverPP
        '
        Me.chkIsDenyPMOverPP.AutoSize = True
        Me.chkIsDenyPMOverPP.Location = New System.Drawing.Point(176, 259)
        Me.chkIsDenyPMOverPP.LockedEdit = True
        Me.chkIsDenyPMOverPP.Name = "chkIsDenyPMOverPP"
        Me.chkIsDenyPMOverPP.Size = New System.Drawing.Size(252, 18)
        Me.chkIsDenyPMOverPP.TabIndex = 29
        Me.chkIsDenyPMOverPP.TabStop = False
        Me.chkIsDenyPMOverPP.Text = "Cấm lập LSX quá số lượng KHSX + % Dung sai"
        Me.chkIsDenyPMOverPP.UseVisualStyleBackColor = True
        '
        'chkIsDetailM2F
        '
        Me.chkIsDetailM2F.AutoSize = True
        Me.chkIsDetailM2F.Location = New System.Drawing.Point(358, 107)
        Me.chkIsDetailM2F.LockedEdit = True
        Me.chkIsDetailM2F.Name = "chkIsDetailM2F"
        Me.chkIsDetailM2F.Size = New System.Drawing.Size(200, 18)
        Me.chkIsDetailM2F.TabIndex = 27
        Me.chkIsDetailM2F.TabStop = False
        Me.chkIsDetailM2F.Text = "Kiếm soát số dư NPL theo sản phẩm"
        Me.chkIsDetailM2F.UseVisualStyleBackColor = True
        '
        'chkIsNoneCheckMI
        '
        Me.chkIsNoneCheckMI.AutoSize = True
        Me.chkIsNoneCheckMI.Location = New System.Drawing.Point(358, 130)
        Me.chkIsNoneCheckMI.LockedEdit = True
        Me.chkIsNoneCheckMI.Name = "chkIsNoneCheckMI"
        Me.chkIsNoneCheckMI.Size = New System.Drawing.Size(202, 18)
        Me.chkIsNoneCheckMI.TabIndex = 26
        Me.chkIsNoneCheckMI.TabStop = False
        Me.chkIsNoneCheckMI.Text = "Không kiểm soát Phiếu nhập NL thừa"
        Me.chkIsNoneCheckMI.UseVisualStyleBackColor = True
        '
        'chkIsPMClosedSO
        '
        Me.chkIsPMClosedSO.AutoSize = True
        Me.chkIsPMClosedSO.Location = New System.Drawing.Point(20, 107)
        Me.chkIsPMClosedSO.LockedEdit = True
        Me.chkIsPMClosedSO.Name = "chkIsPMClosedSO"
        Me.chkIsPMClosedSO.Size = New System.Drawing.Size(226, 18)
        Me.chkIsPMClosedSO.TabIndex = 4
        Me.chkIsPMClosedSO.TabStop = False
        Me.chkIsPMClosedSO.Text = "Tự động đóng Lệnh sản xuất khi SO đóng"
        Me.chkIsPMClosedSO.UseVisualStyleBackColor = True
        '
        'chkIsPPClosedSO
        '
        Me.chkIsPPClosedSO.AutoSize = True
        Me.chkIsPPClosedSO.Location = New System.Drawing.Point(20, 61)
        Me.chkIsPPClosedSO.LockedEdit = True
        Me.chkIsPPClosedSO.Name = "chkIsPPClosedSO"
        Me.chkIsPPClosedSO.Size = New System.Drawing.Size(248, 18)
        Me.chkIsPPClosedSO.TabIndex = 2
        Me.chkIsPPClosedSO.TabStop = False
        Me.chkIsPPClosedSO.Text = "Tự động đóng Kế hoạch sản xuất khi SO đóng"
        Me.chkIsPPClosedSO.UseVisualStyleBackColor = True
        '
        'chkIsPBClosedSO
        '
        Me.chkIsPBClosedSO.AutoSize = True
        Me.chkIsPBClosedSO.Location = New System.Drawing.Point(20, 15)
        Me.chkIsPBClosedSO.LockedEdit = True
        Me.chkIsPBClosedSO.Name = "chkIsPBClosedSO"
        Me.chkIsPBClosedSO.Size = New System.Drawing.Size(219, 18)
        Me.chkIsPBClosedSO.TabIndex = 0
        Me.chkIsPBClosedSO.TabStop = False
        Me.chkIsPBClosedSO.Text = "Tự động đóng Kế hoạch NL khi SO đóng"
        Me.chkIsPBClosedSO.UseVisualStyleBackColor = True
        '
        'chkIsNoneM
        '
        Me.chkIsNoneM.AutoSize = True
        Me.chkIsNoneM.Location = New System.Drawing.Point(358, 38)
        Me.chkIsNoneM.LockedEdit = True
        Me.chkIsNoneM.Name = "chkIsNoneM"
        Me.chkIsNoneM.Size = New System.Drawing.Size(184, 18)
        Me.chkIsNoneM.TabIndex = 11
        Me.chkIsNoneM.TabStop = False
        Me.chkIsNoneM.Text = "Không xuất và trừ NVL theo LSX"
        Me.chkIsNoneM.UseVisualStyleBackColor = True
        '
        'chkIsPPNoneSO
        '
        Me.chkIsPPNoneSO.AutoSize = True
        Me.chkIsPPNoneSO.Location = New System.Drawing.Point(20, 130)
        Me.chkIsPPNoneSO.LockedEdit = True
        Me.chkIsPPNoneSO.Name = "chkIsPPNoneSO"
        Me.chkIsPPNoneSO.Size = New System.Drawing.Size(191, 18)
        Me.chkIsPPNoneSO.TabIndex = 5
        Me.chkIsPPNoneSO.TabStop = False
        Me.chkIsPPNoneSO.Text = "Cho phép lập KHSX không qua SO"
        Me.chkIsPPNoneSO.UseVisualStyleBackColor = True
        '
        'chkIsPP2PM4PF
        '
        Me.chkIsPP2PM4PF.AutoSize = True
        Me.chkIsPP2PM4PF.Location = New System.Drawing.Point(358, 15)
        Me.chkIsPP2PM4PF.LockedEdit = True
        Me.chkIsPP2PM4PF.Name = "chkIsPP2PM4PF"
        Me.chkIsPP2PM4PF.Size = New System.Drawing.Size(228, 18)
        Me.chkIsPP2PM4PF.TabIndex = 9
        Me.chkIsPP2PM4PF.TabStop = False
        Me.chkIsPP2PM4PF.Text = "Tạo LSX từ KHSX theo số chưa nhập kho."
        Me.chkIsPP2PM4PF.UseVisualStyleBackColor = True
        '
        'chkIsAllowPMChangeF
        '
        Me.chkIsAllowPMChangeF.AutoSize = True
        Me.chkIsAllowPMChangeF.Location = New System.Drawing.Point(358, 61)
        Me.chkIsAllowPMChangeF.LockedEdit = True
        Me.chkIsAllowPMChangeF.Name = "chkIsAllowPMChangeF"
        Me.chkIsAllowPMChangeF.Size = New System.Drawing.Size(199, 18)
        Me.chkIsAllowPMChangeF.TabIndex = 12
        Me.chkIsAllowPMChangeF.TabStop = False
        Me.chkIsAllowPMChangeF.Text = "Cho phép đổi mã TP/BTP khi lập LSX"
        Me.chkIsAllowPMChangeF.UseVisualStyleBackColor = True
        '
        'chkIsPMNonePP
        '
        Me.chkIsPMNonePP.AutoSize = True
        Me.chkIsPMNonePP.Location = New System.Drawing.Point(20, 153)
        Me.chkIsPMNonePP.LockedEdit = True
        Me.chkIsPMNonePP.Name = "chkIsPMNonePP"
        Me.chkIsPMNonePP.Size = New System.Drawing.Size(199, 18)
        Me.chkIsPMNonePP.TabIndex = 6
        Me.chkIsPMNonePP.TabStop = False
        Me.chkIsPMNonePP.Text = "Cho phép tạo LSX không qua SO/PP"
        Me.chkIsPMNonePP.UseVisualStyleBackColor = True
        '
        'chkIsAllowPMChangeM
        '
        Me.chkIsAllowPMChangeM.AutoSize = True
        Me.chkIsAllowPMChangeM.Location = New System.Drawing.Point(358, 84)
        Me.chkIsAllowPMChangeM.LockedEdit = True
        Me.chkIsAllowPMChangeM.Name = "chkIsAllowPMChangeM"
        Me.chkIsAllowPMChangeM.Size = New System.Drawing.Size(186, 18)
        Me.chkIsAllowPMChangeM.TabIndex = 13
        Me.chkIsAllowPMChangeM.TabStop = False
        Me.chkIsAllowPMChangeM.Text = "Cho phép đổi mã NVL khi lập LSX"
        Me.chkIsAllowPMChangeM.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 342)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(287, 14)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "CẤM nhận hàng cho LSX khi nhận TRƯỚC HẠN (>=ngày):"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 364)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(272, 14)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "CẤM nhận hàng cho LSX khi nhận QUÁ HẠN (>=ngày):"
        '
        'nudiDenyOverDay
        '
        Me.nudiDenyOverDay.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiDenyOverDay.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiDenyOverDay.FocusColor = System.Drawing.Color.Yellow
        Me.nudiDenyOverDay.Location = New System.Drawing.Point(311, 361)
        Me.nudiDenyOverDay.LockedEdit = True
        Me.nudiDenyOverDay.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudiDenyOverDay.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiDenyOverDay.Name = "nudiDenyOverDay"
        Me.nudiDenyOverDay.Size = New System.Drawing.Size(73, 20)
        Me.nudiDenyOverDay.TabIndex = 25
        Me.nudiDenyOverDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiDenyOverDay.ThousandsSeparator = True
        '
        'nudiDenyEarlyDay
        '
        Me.nudiDenyEarlyDay.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiDenyEarlyDay.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiDenyEarlyDay.FocusColor = System.Drawing.Color.Yellow
        Me.nudiDenyEarlyDay.Location = New System.Drawing.Point(311, 339)
        Me.nudiDenyEarlyDay.LockedEdit = True
        Me.nudiDenyEarlyDay.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudiDenyEarlyDay.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiDenyEarlyDay.Name = "nudiDenyEarlyDay"
        Me.nudiDenyEarlyDay.Size = New System.Drawing.Size(73, 20)
        Me.nudiDenyEarlyDay.TabIndex = 23
        Me.nudiDenyEarlyDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiDenyEarlyDay.ThousandsSeparator = True
        '
        'chkIsColorPM
        '
        Me.chkIsColorPM.AutoSize = True
        Me.chkIsColorPM.Location = New System.Drawing.Point(20, 199)
        Me.chkIsColorPM.LockedEdit = True
        Me.chkIsColorPM.Name = "chkIsColorPM"
        Me.chkIsColorPM.Size = New System.Drawing.Size(182, 18)
        Me.chkIsColorPM.TabIndex = 8
        Me.chkIsColorPM.TabStop = False
        Me.chkIsColorPM.Text = "Sử dụng cảnh báo màu cho LSX"
        Me.chkIsColorPM.UseVisualStyleBackColor = True
        '
        'chkIsColorPP
        '
        Me.chkIsColorPP.AutoSize = True
        Me.chkIsColorPP.Location = New System.Drawing.Point(20, 176)
        Me.chkIsColorPP.LockedEdit = True
        Me.chkIsColorPP.Name = "chkIsColorPP"
        Me.chkIsColorPP.Size = New System.Drawing.Size(190, 18)
        Me.chkIsColorPP.TabIndex = 7
        Me.chkIsColorPP.TabStop = False
        Me.chkIsColorPP.Text = "Sử dụng cảnh báo màu cho KHSX"
        Me.chkIsColorPP.UseVisualStyleBackColor = True
        '
        'chkIsPMAutoClose
        '
        Me.chkIsPMAutoClose.AutoSize = True
        Me.chkIsPMAutoClose.Location = New System.Drawing.Point(20, 84)
        Me.chkIsPMAutoClose.LockedEdit = True
        Me.chkIsPMAutoClose.Name = "chkIsPMAutoClose"
        Me.chkIsPMAutoClose.Size = New System.Drawing.Size(240, 18)
        Me.chkIsPMAutoClose.TabIndex = 3
        Me.chkIsPMAutoClose.TabStop = False
        Me.chkIsPMAutoClose.Text = "Tự động đóng Lệnh sản xuất khi SX đủ hàng"
        Me.chkIsPMAutoClose.UseVisualStyleBackColor = True
        '
        'chkIsPPAutoClose
        '
        Me.chkIsPPAutoClose.AutoSize = True
        Me.chkIsPPAutoClose.Location = New System.Drawing.Point(20, 38)
        Me.chkIsPPAutoClose.LockedEdit = True
        Me.chkIsPPAutoClose.Name = "chkIsPPAutoClose"
        Me.chkIsPPAutoClose.Size = New System.Drawing.Size(258, 18)
        Me.chkIsPPAutoClose.TabIndex = 1
        Me.chkIsPPAutoClose.TabStop = False
        Me.chkIsPPAutoClose.Text = "Tự động đóng Kế hoạch sản xuất khi lập đủ LSX"
        Me.chkIsPPAutoClose.UseVisualStyleBackColor = True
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
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 396)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(613, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 1
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(358, 201)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(133, 14)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Thống kê sản xuất chi tiết:"
        '
        'nudPMJ
        '
        Me.nudPMJ.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudPMJ.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudPMJ.FocusColor = System.Drawing.Color.Yellow
        Me.nudPMJ.Location = New System.Drawing.Point(493, 198)
        Me.nudPMJ.LockedEdit = True
        Me.nudPMJ.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudPMJ.Name = "nudPMJ"
        Me.nudPMJ.Size = New System.Drawing.Size(73, 20)
        Me.nudPMJ.TabIndex = 35
        Me.nudPMJ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudPMJ.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudPMJ, "0-Không sử dụng" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1-Chi tiết theo công việc" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2-Chi tiết theo sản phẩm")
        '
        'PM_frmSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 474)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "PM_frmSetup"
        Me.Text = "Thiết lập thông số"
        Me.Panel1.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        CType(Me.nudiDenyOverDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiDenyEarlyDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPMJ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents chkIsPMAutoClose As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsPPAutoClose As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudiDenyOverDay As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents chkIsColorPM As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsColorPP As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents nudiDenyEarlyDay As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkIsPMNonePP As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsAllowPMChangeM As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsAllowPMChangeF As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsPP2PM4PF As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsPPNoneSO As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsNoneM As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsPMClosedSO As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsPPClosedSO As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsPBClosedSO As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsNoneCheckMI As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsDetailM2F As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsDenyMEOverPM As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsDenyPFOverPM As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsDenyPPOverSO As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsDenyPMOverPP As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsPMDPlusScrapPer As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsAllowLessZero As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudPMJ As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
