<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IV_frmSetup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IV_frmSetup))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.chkIsCalcAVG = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsIM = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsConfirmIT = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsAllowTI = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsAllowTE = New Cyvotor.Libs.JS_CheckBox()
        Me.cmbStdUMID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.txtInvSeri = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.txtInvForm = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.chkIsAlerts = New Cyvotor.Libs.JS_CheckBox()
        Me.Panel1.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.Controls.Add(Me.JS_Panel1)
        Me.Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.Panel1.Location = New System.Drawing.Point(172, 33)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(371, 296)
        Me.Panel1.TabIndex = 0
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.chkIsAlerts)
        Me.JS_Panel1.Controls.Add(Me.chkIsCalcAVG)
        Me.JS_Panel1.Controls.Add(Me.chkIsIM)
        Me.JS_Panel1.Controls.Add(Me.chkIsConfirmIT)
        Me.JS_Panel1.Controls.Add(Me.chkIsAllowTI)
        Me.JS_Panel1.Controls.Add(Me.chkIsAllowTE)
        Me.JS_Panel1.Controls.Add(Me.cmbStdUMID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.txtInvSeri)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtInvForm)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(371, 264)
        Me.JS_Panel1.TabIndex = 1
        Me.JS_Panel1.Value = 0
        '
        'chkIsCalcAVG
        '
        Me.chkIsCalcAVG.AutoSize = True
        Me.chkIsCalcAVG.Location = New System.Drawing.Point(12, 181)
        Me.chkIsCalcAVG.LockedEdit = True
        Me.chkIsCalcAVG.Name = "chkIsCalcAVG"
        Me.chkIsCalcAVG.Size = New System.Drawing.Size(254, 18)
        Me.chkIsCalcAVG.TabIndex = 10
        Me.chkIsCalcAVG.TabStop = False
        Me.chkIsCalcAVG.Text = "Áp giá vốn bình quân tức thời khi lập phiếu xuất"
        Me.chkIsCalcAVG.UseVisualStyleBackColor = True
        '
        'chkIsIM
        '
        Me.chkIsIM.AutoSize = True
        Me.chkIsIM.Location = New System.Drawing.Point(12, 135)
        Me.chkIsIM.LockedEdit = True
        Me.chkIsIM.Name = "chkIsIM"
        Me.chkIsIM.Size = New System.Drawing.Size(220, 18)
        Me.chkIsIM.TabIndex = 8
        Me.chkIsIM.TabStop = False
        Me.chkIsIM.Text = "Sử dụng Xác nhận thực nhập, thực xuất"
        Me.chkIsIM.UseVisualStyleBackColor = True
        '
        'chkIsConfirmIT
        '
        Me.chkIsConfirmIT.AutoSize = True
        Me.chkIsConfirmIT.Location = New System.Drawing.Point(12, 158)
        Me.chkIsConfirmIT.LockedEdit = True
        Me.chkIsConfirmIT.Name = "chkIsConfirmIT"
        Me.chkIsConfirmIT.Size = New System.Drawing.Size(282, 18)
        Me.chkIsConfirmIT.TabIndex = 9
        Me.chkIsConfirmIT.TabStop = False
        Me.chkIsConfirmIT.Text = "Tự động xác nhận nhập cho phiếu chuyển kho nội bộ"
        Me.chkIsConfirmIT.UseVisualStyleBackColor = True
        '
        'chkIsAllowTI
        '
        Me.chkIsAllowTI.AutoSize = True
        Me.chkIsAllowTI.Location = New System.Drawing.Point(12, 112)
        Me.chkIsAllowTI.LockedEdit = True
        Me.chkIsAllowTI.Name = "chkIsAllowTI"
        Me.chkIsAllowTI.Size = New System.Drawing.Size(237, 18)
        Me.chkIsAllowTI.TabIndex = 7
        Me.chkIsAllowTI.TabStop = False
        Me.chkIsAllowTI.Text = "Cho phép nhận hàng khác số lượng chuyển"
        Me.chkIsAllowTI.UseVisualStyleBackColor = True
        '
        'chkIsAllowTE
        '
        Me.chkIsAllowTE.AutoSize = True
        Me.chkIsAllowTE.Location = New System.Drawing.Point(12, 89)
        Me.chkIsAllowTE.LockedEdit = True
        Me.chkIsAllowTE.Name = "chkIsAllowTE"
        Me.chkIsAllowTE.Size = New System.Drawing.Size(243, 18)
        Me.chkIsAllowTE.TabIndex = 6
        Me.chkIsAllowTE.TabStop = False
        Me.chkIsAllowTE.Text = "Cho phép xuất nhập điều kho cùng chi nhánh"
        Me.chkIsAllowTE.UseVisualStyleBackColor = True
        '
        'cmbStdUMID
        '
        Me.cmbStdUMID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbStdUMID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbStdUMID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbStdUMID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbStdUMID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbStdUMID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbStdUMID.Border.Class = "TextBoxBorder"
        Me.cmbStdUMID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbStdUMID.Cached = Nothing
        Me.cmbStdUMID.CacheID = Nothing
        Me.cmbStdUMID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbStdUMID.ColumnHeadersVisible = True
        Me.cmbStdUMID.ColumnShow = CType(2, Byte)
        Me.cmbStdUMID.FillterVisible = False
        Me.cmbStdUMID.FocusHighlightEnabled = True
        Me.cmbStdUMID.iAllow = CType(0, Byte)
        Me.cmbStdUMID.iOption = CType(0, Byte)
        Me.cmbStdUMID.IsASCII = True
        Me.cmbStdUMID.IsEmbed = False
        Me.cmbStdUMID.IsUseSP = False
        Me.cmbStdUMID.Location = New System.Drawing.Point(258, 56)
        Me.cmbStdUMID.LockedEdit = True
        Me.cmbStdUMID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbStdUMID.Name = "cmbStdUMID"
        Me.cmbStdUMID.PreventEnterBeep = True
        Me.cmbStdUMID.RowHeadersVisible = True
        Me.cmbStdUMID.SelectedIndex = -1
        Me.cmbStdUMID.SelectedValue = ""
        Me.cmbStdUMID.Size = New System.Drawing.Size(100, 20)
        Me.cmbStdUMID.SQLSearchID = Nothing
        Me.cmbStdUMID.SQLTableName = ""
        Me.cmbStdUMID.SQLValueMember = Nothing
        Me.cmbStdUMID.TabIndex = 5
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 56)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(243, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 4
        Me.JS_Label3.Text = "Đơn vị tính tồn kho chuẩn (Để tính giá thành):"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'txtInvSeri
        '
        Me.txtInvSeri.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtInvSeri.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvSeri.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvSeri.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvSeri.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvSeri.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvSeri.Border.Class = "TextBoxBorder"
        Me.txtInvSeri.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvSeri.FocusHighlightEnabled = True
        Me.txtInvSeri.IsASCII = False
        Me.txtInvSeri.Location = New System.Drawing.Point(258, 34)
        Me.txtInvSeri.LockedEdit = True
        Me.txtInvSeri.Name = "txtInvSeri"
        Me.txtInvSeri.PreventEnterBeep = True
        Me.txtInvSeri.Size = New System.Drawing.Size(100, 20)
        Me.txtInvSeri.TabIndex = 3
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(12, 34)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(243, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 2
        Me.JS_Label2.Text = "Số Seri Hóa đơn kiêm phiếu vận chuyển nội bộ:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'txtInvForm
        '
        Me.txtInvForm.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtInvForm.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvForm.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvForm.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvForm.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvForm.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvForm.Border.Class = "TextBoxBorder"
        Me.txtInvForm.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvForm.FocusHighlightEnabled = True
        Me.txtInvForm.IsASCII = False
        Me.txtInvForm.Location = New System.Drawing.Point(258, 12)
        Me.txtInvForm.LockedEdit = True
        Me.txtInvForm.Name = "txtInvForm"
        Me.txtInvForm.PreventEnterBeep = True
        Me.txtInvForm.Size = New System.Drawing.Size(100, 20)
        Me.txtInvForm.TabIndex = 1
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(12, 12)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(243, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Mẫu số Hóa đơn kiêm phiếu vận chuyển nội bộ:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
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
        Me.JS_ActionBar1.Size = New System.Drawing.Size(371, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 0
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'chkIsAlerts
        '
        Me.chkIsAlerts.AutoSize = True
        Me.chkIsAlerts.Location = New System.Drawing.Point(12, 204)
        Me.chkIsAlerts.LockedEdit = True
        Me.chkIsAlerts.Name = "chkIsAlerts"
        Me.chkIsAlerts.Size = New System.Drawing.Size(224, 18)
        Me.chkIsAlerts.TabIndex = 11
        Me.chkIsAlerts.TabStop = False
        Me.chkIsAlerts.Text = "Cảnh báo còn hàng tồn khi lập PO/PM/OM"
        Me.chkIsAlerts.UseVisualStyleBackColor = True
        '
        'IV_frmSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 474)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "IV_frmSetup"
        Me.Text = "Thiết lập thông số"
        Me.Panel1.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtInvSeri As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtInvForm As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbStdUMID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsAllowTE As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsConfirmIT As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsAllowTI As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsIM As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsCalcAVG As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsAlerts As Libs.JS_CheckBox
End Class
