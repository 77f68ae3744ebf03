<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GJ_frmRePost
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GJ_frmRePost))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.ProgressBarX1 = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.grb = New Cyvotor.Libs.JS_GroupBox()
        Me.chkNone = New Cyvotor.Libs.JS_CheckBox()
        Me.chkAll = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsOV = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsOF = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsFA = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsFQ = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsFN = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsSV = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsSI = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsIC = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsIT = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsIE = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsBP = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsBR = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsVP = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsPI = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsPV = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsRV = New Cyvotor.Libs.JS_CheckBox()
        Me.AP_PeriodDate1 = New Cyvotor.ALL.AP_PeriodDate()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        Me.grb.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.JS_Panel1)
        Me.Panel1.Controls.Add(Me.grb)
        Me.Panel1.Controls.Add(Me.AP_PeriodDate1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(503, 266)
        Me.Panel1.TabIndex = 1
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddEnable = True
        Me.JS_ActionBar1.AddImage = CType(resources.GetObject("JS_ActionBar1.AddImage"), System.Drawing.Image)
        Me.JS_ActionBar1.AddText = "&Thực hiện"
        Me.JS_ActionBar1.AddVisible = True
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
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = False
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 240)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = False
        Me.JS_ActionBar1.Size = New System.Drawing.Size(503, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 3
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 235)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(503, 5)
        Me.Label1.TabIndex = 7
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.ProgressBarX1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 201)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(503, 34)
        Me.JS_Panel1.TabIndex = 2
        Me.JS_Panel1.Value = 0
        '
        'ProgressBarX1
        '
        Me.ProgressBarX1.Anchor = System.Windows.Forms.AnchorStyles.Top
        '
        '
        '
        Me.ProgressBarX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ProgressBarX1.ForeColor = System.Drawing.Color.Blue
        Me.ProgressBarX1.Location = New System.Drawing.Point(16, 5)
        Me.ProgressBarX1.Name = "ProgressBarX1"
        Me.ProgressBarX1.Size = New System.Drawing.Size(472, 24)
        Me.ProgressBarX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ProgressBarX1.TabIndex = 0
        Me.ProgressBarX1.TextVisible = True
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
        Me.grb.Controls.Add(Me.chkNone)
        Me.grb.Controls.Add(Me.chkAll)
        Me.grb.Controls.Add(Me.chkIsOV)
        Me.grb.Controls.Add(Me.chkIsOF)
        Me.grb.Controls.Add(Me.chkIsFA)
        Me.grb.Controls.Add(Me.chkIsFQ)
        Me.grb.Controls.Add(Me.chkIsFN)
        Me.grb.Controls.Add(Me.chkIsSV)
        Me.grb.Controls.Add(Me.chkIsSI)
        Me.grb.Controls.Add(Me.chkIsIC)
        Me.grb.Controls.Add(Me.chkIsIT)
        Me.grb.Controls.Add(Me.chkIsIE)
        Me.grb.Controls.Add(Me.chkIsBP)
        Me.grb.Controls.Add(Me.chkIsBR)
        Me.grb.Controls.Add(Me.chkIsVP)
        Me.grb.Controls.Add(Me.chkIsPI)
        Me.grb.Controls.Add(Me.chkIsPV)
        Me.grb.Controls.Add(Me.chkIsRV)
        Me.grb.CustomGroupBoxColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.grb.Dock = System.Windows.Forms.DockStyle.Top
        Me.grb.GroupType = Cyvotor.Libs.JS_GroupBox.Type.Standard
        Me.grb.Location = New System.Drawing.Point(0, 36)
        Me.grb.Name = "grb"
        Me.grb.PaintGroupBox = True
        Me.grb.RoundCorners = 3
        Me.grb.ShadowColor = System.Drawing.Color.DarkGray
        Me.grb.ShadowControl = False
        Me.grb.ShadowThickness = 3
        Me.grb.Size = New System.Drawing.Size(503, 165)
        Me.grb.TabIndex = 1
        Me.grb.TabStop = False
        Me.grb.Text = "Nghiệp vụ"
        Me.grb.Value = CType(0, Byte)
        '
        'chkNone
        '
        Me.chkNone.AutoSize = True
        Me.chkNone.Location = New System.Drawing.Point(479, 142)
        Me.chkNone.LockedEdit = False
        Me.chkNone.Name = "chkNone"
        Me.chkNone.Size = New System.Drawing.Size(15, 14)
        Me.chkNone.TabIndex = 17
        Me.chkNone.TabStop = False
        Me.chkNone.Tag = "NONE"
        Me.ToolTip1.SetToolTip(Me.chkNone, "Áp giá cho phiếu nhập nội bộ, giúp phiếu nhập này có giá vốn, sẽ rất có ích cho n" & _
        "hững phiếu như: Nhập kiểm kê, nhập lại NVL thừa,...")
        Me.chkNone.UseVisualStyleBackColor = True
        '
        'chkAll
        '
        Me.chkAll.AutoSize = True
        Me.chkAll.Checked = True
        Me.chkAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAll.Location = New System.Drawing.Point(458, 142)
        Me.chkAll.LockedEdit = False
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(15, 14)
        Me.chkAll.TabIndex = 16
        Me.chkAll.TabStop = False
        Me.chkAll.Tag = "NONE"
        Me.ToolTip1.SetToolTip(Me.chkAll, "Áp giá cho phiếu nhập nội bộ, giúp phiếu nhập này có giá vốn, sẽ rất có ích cho n" & _
        "hững phiếu như: Nhập kiểm kê, nhập lại NVL thừa,...")
        Me.chkAll.UseVisualStyleBackColor = True
        '
        'chkIsOV
        '
        Me.chkIsOV.AutoSize = True
        Me.chkIsOV.Checked = True
        Me.chkIsOV.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsOV.Location = New System.Drawing.Point(361, 89)
        Me.chkIsOV.LockedEdit = False
        Me.chkIsOV.Name = "chkIsOV"
        Me.chkIsOV.Size = New System.Drawing.Size(111, 18)
        Me.chkIsOV.TabIndex = 15
        Me.chkIsOV.TabStop = False
        Me.chkIsOV.Text = "Hóa đơn gia công"
        Me.ToolTip1.SetToolTip(Me.chkIsOV, "Áp giá cho phiếu nhập nội bộ, giúp phiếu nhập này có giá vốn, sẽ rất có ích cho n" & _
        "hững phiếu như: Nhập kiểm kê, nhập lại NVL thừa,...")
        Me.chkIsOV.UseVisualStyleBackColor = True
        '
        'chkIsOF
        '
        Me.chkIsOF.AutoSize = True
        Me.chkIsOF.Checked = True
        Me.chkIsOF.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsOF.Location = New System.Drawing.Point(361, 66)
        Me.chkIsOF.LockedEdit = False
        Me.chkIsOF.Name = "chkIsOF"
        Me.chkIsOF.Size = New System.Drawing.Size(102, 18)
        Me.chkIsOF.TabIndex = 14
        Me.chkIsOF.TabStop = False
        Me.chkIsOF.Text = "Chi phí gia công"
        Me.ToolTip1.SetToolTip(Me.chkIsOF, "Áp giá cho phiếu nhập nội bộ, giúp phiếu nhập này có giá vốn, sẽ rất có ích cho n" & _
        "hững phiếu như: Nhập kiểm kê, nhập lại NVL thừa,...")
        Me.chkIsOF.UseVisualStyleBackColor = True
        '
        'chkIsFA
        '
        Me.chkIsFA.AutoSize = True
        Me.chkIsFA.Checked = True
        Me.chkIsFA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsFA.Location = New System.Drawing.Point(361, 43)
        Me.chkIsFA.LockedEdit = False
        Me.chkIsFA.Name = "chkIsFA"
        Me.chkIsFA.Size = New System.Drawing.Size(108, 18)
        Me.chkIsFA.TabIndex = 13
        Me.chkIsFA.TabStop = False
        Me.chkIsFA.Text = "Điều chỉnh TSCĐ"
        Me.ToolTip1.SetToolTip(Me.chkIsFA, "Áp giá cho phiếu nhập nội bộ, giúp phiếu nhập này có giá vốn, sẽ rất có ích cho n" & _
        "hững phiếu như: Nhập kiểm kê, nhập lại NVL thừa,...")
        Me.chkIsFA.UseVisualStyleBackColor = True
        '
        'chkIsFQ
        '
        Me.chkIsFQ.AutoSize = True
        Me.chkIsFQ.Checked = True
        Me.chkIsFQ.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsFQ.Location = New System.Drawing.Point(361, 20)
        Me.chkIsFQ.LockedEdit = False
        Me.chkIsFQ.Name = "chkIsFQ"
        Me.chkIsFQ.Size = New System.Drawing.Size(98, 18)
        Me.chkIsFQ.TabIndex = 12
        Me.chkIsFQ.TabStop = False
        Me.chkIsFQ.Text = "Thanh lý TSCĐ"
        Me.ToolTip1.SetToolTip(Me.chkIsFQ, "Áp giá tất cả phiếu nhập nội bộ, trừ các phiếu nhập thành phẩm (Đối ứng 154x)")
        Me.chkIsFQ.UseVisualStyleBackColor = True
        '
        'chkIsFN
        '
        Me.chkIsFN.AutoSize = True
        Me.chkIsFN.Checked = True
        Me.chkIsFN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsFN.Location = New System.Drawing.Point(198, 135)
        Me.chkIsFN.LockedEdit = False
        Me.chkIsFN.Name = "chkIsFN"
        Me.chkIsFN.Size = New System.Drawing.Size(97, 18)
        Me.chkIsFN.TabIndex = 11
        Me.chkIsFN.TabStop = False
        Me.chkIsFN.Text = "Mua mới TSCĐ"
        Me.ToolTip1.SetToolTip(Me.chkIsFN, "Áp giá cho phiếu nhập nội bộ, giúp phiếu nhập này có giá vốn, sẽ rất có ích cho n" & _
        "hững phiếu như: Nhập kiểm kê, nhập lại NVL thừa,...")
        Me.chkIsFN.UseVisualStyleBackColor = True
        '
        'chkIsSV
        '
        Me.chkIsSV.AutoSize = True
        Me.chkIsSV.Checked = True
        Me.chkIsSV.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsSV.Location = New System.Drawing.Point(198, 112)
        Me.chkIsSV.LockedEdit = False
        Me.chkIsSV.Name = "chkIsSV"
        Me.chkIsSV.Size = New System.Drawing.Size(115, 18)
        Me.chkIsSV.TabIndex = 10
        Me.chkIsSV.TabStop = False
        Me.chkIsSV.Text = "Hóa đơn bán hàng"
        Me.ToolTip1.SetToolTip(Me.chkIsSV, "Áp giá tất cả phiếu nhập nội bộ, trừ các phiếu nhập thành phẩm (Đối ứng 154x)")
        Me.chkIsSV.UseVisualStyleBackColor = True
        '
        'chkIsSI
        '
        Me.chkIsSI.AutoSize = True
        Me.chkIsSI.Checked = True
        Me.chkIsSI.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsSI.Location = New System.Drawing.Point(198, 89)
        Me.chkIsSI.LockedEdit = False
        Me.chkIsSI.Name = "chkIsSI"
        Me.chkIsSI.Size = New System.Drawing.Size(100, 18)
        Me.chkIsSI.TabIndex = 9
        Me.chkIsSI.TabStop = False
        Me.chkIsSI.Text = "Phiếu bán hàng"
        Me.ToolTip1.SetToolTip(Me.chkIsSI, "Áp giá cho phiếu nhập nội bộ, giúp phiếu nhập này có giá vốn, sẽ rất có ích cho n" & _
        "hững phiếu như: Nhập kiểm kê, nhập lại NVL thừa,...")
        Me.chkIsSI.UseVisualStyleBackColor = True
        '
        'chkIsIC
        '
        Me.chkIsIC.AutoSize = True
        Me.chkIsIC.Checked = True
        Me.chkIsIC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsIC.Location = New System.Drawing.Point(198, 20)
        Me.chkIsIC.LockedEdit = False
        Me.chkIsIC.Name = "chkIsIC"
        Me.chkIsIC.Size = New System.Drawing.Size(106, 18)
        Me.chkIsIC.TabIndex = 6
        Me.chkIsIC.TabStop = False
        Me.chkIsIC.Text = "Lắp ráp, phân rã"
        Me.ToolTip1.SetToolTip(Me.chkIsIC, "Áp giá tất cả phiếu nhập nội bộ, trừ các phiếu nhập thành phẩm (Đối ứng 154x)")
        Me.chkIsIC.UseVisualStyleBackColor = True
        '
        'chkIsIT
        '
        Me.chkIsIT.AutoSize = True
        Me.chkIsIT.Checked = True
        Me.chkIsIT.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsIT.Location = New System.Drawing.Point(12, 135)
        Me.chkIsIT.LockedEdit = False
        Me.chkIsIT.Name = "chkIsIT"
        Me.chkIsIT.Size = New System.Drawing.Size(87, 18)
        Me.chkIsIT.TabIndex = 5
        Me.chkIsIT.TabStop = False
        Me.chkIsIT.Text = "Điều chuyển"
        Me.ToolTip1.SetToolTip(Me.chkIsIT, "Áp giá tất cả phiếu nhập nội bộ, trừ các phiếu nhập thành phẩm (Đối ứng 154x)")
        Me.chkIsIT.UseVisualStyleBackColor = True
        '
        'chkIsIE
        '
        Me.chkIsIE.AutoSize = True
        Me.chkIsIE.Checked = True
        Me.chkIsIE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsIE.Location = New System.Drawing.Point(12, 112)
        Me.chkIsIE.LockedEdit = False
        Me.chkIsIE.Name = "chkIsIE"
        Me.chkIsIE.Size = New System.Drawing.Size(107, 18)
        Me.chkIsIE.TabIndex = 4
        Me.chkIsIE.TabStop = False
        Me.chkIsIE.Text = "Nhập xuất nội bộ"
        Me.ToolTip1.SetToolTip(Me.chkIsIE, "Áp giá cho phiếu nhập nội bộ, giúp phiếu nhập này có giá vốn, sẽ rất có ích cho n" & _
        "hững phiếu như: Nhập kiểm kê, nhập lại NVL thừa,...")
        Me.chkIsIE.UseVisualStyleBackColor = True
        '
        'chkIsBP
        '
        Me.chkIsBP.AutoSize = True
        Me.chkIsBP.Checked = True
        Me.chkIsBP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsBP.Location = New System.Drawing.Point(12, 89)
        Me.chkIsBP.LockedEdit = False
        Me.chkIsBP.Name = "chkIsBP"
        Me.chkIsBP.Size = New System.Drawing.Size(61, 18)
        Me.chkIsBP.TabIndex = 3
        Me.chkIsBP.TabStop = False
        Me.chkIsBP.Text = "Báo nợ"
        Me.ToolTip1.SetToolTip(Me.chkIsBP, "Áp giá tất cả phiếu nhập nội bộ, trừ các phiếu nhập thành phẩm (Đối ứng 154x)")
        Me.chkIsBP.UseVisualStyleBackColor = True
        '
        'chkIsBR
        '
        Me.chkIsBR.AutoSize = True
        Me.chkIsBR.Checked = True
        Me.chkIsBR.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsBR.Location = New System.Drawing.Point(12, 66)
        Me.chkIsBR.LockedEdit = False
        Me.chkIsBR.Name = "chkIsBR"
        Me.chkIsBR.Size = New System.Drawing.Size(61, 18)
        Me.chkIsBR.TabIndex = 2
        Me.chkIsBR.TabStop = False
        Me.chkIsBR.Text = "Báo Có"
        Me.ToolTip1.SetToolTip(Me.chkIsBR, "Áp giá cho phiếu nhập nội bộ, giúp phiếu nhập này có giá vốn, sẽ rất có ích cho n" & _
        "hững phiếu như: Nhập kiểm kê, nhập lại NVL thừa,...")
        Me.chkIsBR.UseVisualStyleBackColor = True
        '
        'chkIsVP
        '
        Me.chkIsVP.AutoSize = True
        Me.chkIsVP.Checked = True
        Me.chkIsVP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsVP.Location = New System.Drawing.Point(198, 66)
        Me.chkIsVP.LockedEdit = False
        Me.chkIsVP.Name = "chkIsVP"
        Me.chkIsVP.Size = New System.Drawing.Size(117, 18)
        Me.chkIsVP.TabIndex = 8
        Me.chkIsVP.TabStop = False
        Me.chkIsVP.Text = "Hóa đơn mua hàng"
        Me.ToolTip1.SetToolTip(Me.chkIsVP, "Áp giá tất cả phiếu nhập nội bộ, trừ các phiếu nhập thành phẩm (Đối ứng 154x)")
        Me.chkIsVP.UseVisualStyleBackColor = True
        '
        'chkIsPI
        '
        Me.chkIsPI.AutoSize = True
        Me.chkIsPI.Checked = True
        Me.chkIsPI.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsPI.Location = New System.Drawing.Point(198, 43)
        Me.chkIsPI.LockedEdit = False
        Me.chkIsPI.Name = "chkIsPI"
        Me.chkIsPI.Size = New System.Drawing.Size(102, 18)
        Me.chkIsPI.TabIndex = 7
        Me.chkIsPI.TabStop = False
        Me.chkIsPI.Text = "Phiếu mua hàng"
        Me.ToolTip1.SetToolTip(Me.chkIsPI, "Áp giá cho phiếu nhập nội bộ, giúp phiếu nhập này có giá vốn, sẽ rất có ích cho n" & _
        "hững phiếu như: Nhập kiểm kê, nhập lại NVL thừa,...")
        Me.chkIsPI.UseVisualStyleBackColor = True
        '
        'chkIsPV
        '
        Me.chkIsPV.AutoSize = True
        Me.chkIsPV.Checked = True
        Me.chkIsPV.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsPV.Location = New System.Drawing.Point(12, 43)
        Me.chkIsPV.LockedEdit = False
        Me.chkIsPV.Name = "chkIsPV"
        Me.chkIsPV.Size = New System.Drawing.Size(69, 18)
        Me.chkIsPV.TabIndex = 1
        Me.chkIsPV.TabStop = False
        Me.chkIsPV.Text = "Phiếu chi"
        Me.ToolTip1.SetToolTip(Me.chkIsPV, "Sau khi tính giá BQGQ xong, tự tính và tạo phiếu cân kho, vét kho luôn")
        Me.chkIsPV.UseVisualStyleBackColor = True
        '
        'chkIsRV
        '
        Me.chkIsRV.AutoSize = True
        Me.chkIsRV.Checked = True
        Me.chkIsRV.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsRV.Location = New System.Drawing.Point(12, 20)
        Me.chkIsRV.LockedEdit = False
        Me.chkIsRV.Name = "chkIsRV"
        Me.chkIsRV.Size = New System.Drawing.Size(70, 18)
        Me.chkIsRV.TabIndex = 0
        Me.chkIsRV.TabStop = False
        Me.chkIsRV.Text = "Phiếu thu"
        Me.ToolTip1.SetToolTip(Me.chkIsRV, "Xóa phiếu cân kho, vét kho trước khi tính")
        Me.chkIsRV.UseVisualStyleBackColor = True
        '
        'AP_PeriodDate1
        '
        Me.AP_PeriodDate1.BackColor = System.Drawing.Color.Transparent
        Me.AP_PeriodDate1.BorderColor = System.Drawing.Color.SteelBlue
        Me.AP_PeriodDate1.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.AP_PeriodDate1.Date1 = New Date(2012, 12, 6, 0, 0, 0, 0)
        Me.AP_PeriodDate1.Date1Enabled = False
        Me.AP_PeriodDate1.Date2 = New Date(2012, 12, 6, 0, 0, 0, 0)
        Me.AP_PeriodDate1.Date2Enabled = False
        Me.AP_PeriodDate1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_PeriodDate1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AP_PeriodDate1.IsHRM = False
        Me.AP_PeriodDate1.IsRange = True
        Me.AP_PeriodDate1.Location = New System.Drawing.Point(0, 0)
        Me.AP_PeriodDate1.Name = "AP_PeriodDate1"
        Me.AP_PeriodDate1.PeriodEnabled = True
        Me.AP_PeriodDate1.PeriodTitle = "Kỳ kế toán:"
        Me.AP_PeriodDate1.Size = New System.Drawing.Size(503, 36)
        Me.AP_PeriodDate1.TabIndex = 0
        Me.AP_PeriodDate1.Value = CType(0, Byte)
        '
        'GJ_frmRePost
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(513, 276)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GJ_frmRePost"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "Cập nhật sổ cái"
        Me.Panel1.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.grb.ResumeLayout(False)
        Me.grb.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents AP_PeriodDate1 As Cyvotor.ALL.AP_PeriodDate
    Friend WithEvents grb As Cyvotor.Libs.JS_GroupBox
    Friend WithEvents chkIsPV As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsRV As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents ProgressBarX1 As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents chkIsPI As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsVP As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkIsSV As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsSI As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsIC As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsIT As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsIE As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsBP As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsBR As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsFA As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsFQ As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsFN As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsOV As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsOF As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkNone As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkAll As Cyvotor.Libs.JS_CheckBox
End Class
