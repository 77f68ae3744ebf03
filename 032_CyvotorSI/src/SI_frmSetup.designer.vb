<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SI_frmSetup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SI_frmSetup))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.chkIsDenySIOverSO = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsLockedDisc = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsDiscMatrixSI = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsDiscMatrixSO = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsLockedPrice = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsPriceMatrixSI = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsPriceMatrixSO = New Cyvotor.Libs.JS_CheckBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtInvCodeEX = New Cyvotor.Libs.JS_TextBox
        Me.txtInvFormEX = New Cyvotor.Libs.JS_TextBox
        Me.txtInvSeriEX = New Cyvotor.Libs.JS_TextBox
        Me.txtInvCode = New Cyvotor.Libs.JS_TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtInvForm = New Cyvotor.Libs.JS_TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtInvSeri = New Cyvotor.Libs.JS_TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.nudiDenyOverDay = New Cyvotor.Libs.JS_NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkIsColorSO = New Cyvotor.Libs.JS_CheckBox
        Me.nudiDebtOverDue = New Cyvotor.Libs.JS_NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.nudiDebtLimit = New Cyvotor.Libs.JS_NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.nudiDenyEarlyDay = New Cyvotor.Libs.JS_NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkIsSOAutoClose = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsSQAutoClose = New Cyvotor.Libs.JS_CheckBox
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.nudiDenyOverDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiDebtOverDue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiDebtLimit, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel1.Size = New System.Drawing.Size(427, 474)
        Me.Panel1.TabIndex = 0
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.chkIsDenySIOverSO)
        Me.JS_Panel1.Controls.Add(Me.chkIsLockedDisc)
        Me.JS_Panel1.Controls.Add(Me.chkIsDiscMatrixSI)
        Me.JS_Panel1.Controls.Add(Me.chkIsDiscMatrixSO)
        Me.JS_Panel1.Controls.Add(Me.chkIsLockedPrice)
        Me.JS_Panel1.Controls.Add(Me.chkIsPriceMatrixSI)
        Me.JS_Panel1.Controls.Add(Me.chkIsPriceMatrixSO)
        Me.JS_Panel1.Controls.Add(Me.Label10)
        Me.JS_Panel1.Controls.Add(Me.Label9)
        Me.JS_Panel1.Controls.Add(Me.txtInvCodeEX)
        Me.JS_Panel1.Controls.Add(Me.txtInvFormEX)
        Me.JS_Panel1.Controls.Add(Me.txtInvSeriEX)
        Me.JS_Panel1.Controls.Add(Me.txtInvCode)
        Me.JS_Panel1.Controls.Add(Me.Label8)
        Me.JS_Panel1.Controls.Add(Me.txtInvForm)
        Me.JS_Panel1.Controls.Add(Me.Label7)
        Me.JS_Panel1.Controls.Add(Me.txtInvSeri)
        Me.JS_Panel1.Controls.Add(Me.Label6)
        Me.JS_Panel1.Controls.Add(Me.nudiDenyOverDay)
        Me.JS_Panel1.Controls.Add(Me.Label5)
        Me.JS_Panel1.Controls.Add(Me.chkIsColorSO)
        Me.JS_Panel1.Controls.Add(Me.nudiDebtOverDue)
        Me.JS_Panel1.Controls.Add(Me.Label3)
        Me.JS_Panel1.Controls.Add(Me.nudiDebtLimit)
        Me.JS_Panel1.Controls.Add(Me.Label4)
        Me.JS_Panel1.Controls.Add(Me.nudiDenyEarlyDay)
        Me.JS_Panel1.Controls.Add(Me.Label1)
        Me.JS_Panel1.Controls.Add(Me.chkIsSOAutoClose)
        Me.JS_Panel1.Controls.Add(Me.chkIsSQAutoClose)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(427, 439)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'chkIsDenySIOverSO
        '
        Me.chkIsDenySIOverSO.AutoSize = True
        Me.chkIsDenySIOverSO.Location = New System.Drawing.Point(20, 36)
        Me.chkIsDenySIOverSO.LockedEdit = True
        Me.chkIsDenySIOverSO.Name = "chkIsDenySIOverSO"
        Me.chkIsDenySIOverSO.Size = New System.Drawing.Size(279, 18)
        Me.chkIsDenySIOverSO.TabIndex = 3
        Me.chkIsDenySIOverSO.TabStop = False
        Me.chkIsDenySIOverSO.Text = "Cấm giao hàng quá số lượng đơn hàng + % dung sai"
        Me.chkIsDenySIOverSO.UseVisualStyleBackColor = True
        '
        'chkIsLockedDisc
        '
        Me.chkIsLockedDisc.AutoSize = True
        Me.chkIsLockedDisc.Location = New System.Drawing.Point(52, 197)
        Me.chkIsLockedDisc.LockedEdit = True
        Me.chkIsLockedDisc.Name = "chkIsLockedDisc"
        Me.chkIsLockedDisc.Size = New System.Drawing.Size(232, 18)
        Me.chkIsLockedDisc.TabIndex = 10
        Me.chkIsLockedDisc.TabStop = False
        Me.chkIsLockedDisc.Text = "Cấm sửa % Chiết khấu theo chính sách CK"
        Me.chkIsLockedDisc.UseVisualStyleBackColor = True
        '
        'chkIsDiscMatrixSI
        '
        Me.chkIsDiscMatrixSI.AutoSize = True
        Me.chkIsDiscMatrixSI.Location = New System.Drawing.Point(20, 174)
        Me.chkIsDiscMatrixSI.LockedEdit = True
        Me.chkIsDiscMatrixSI.Name = "chkIsDiscMatrixSI"
        Me.chkIsDiscMatrixSI.Size = New System.Drawing.Size(274, 18)
        Me.chkIsDiscMatrixSI.TabIndex = 9
        Me.chkIsDiscMatrixSI.TabStop = False
        Me.chkIsDiscMatrixSI.Text = "Sử dụng chính sách Chiết khấu cho Phiếu bán hàng"
        Me.chkIsDiscMatrixSI.UseVisualStyleBackColor = True
        '
        'chkIsDiscMatrixSO
        '
        Me.chkIsDiscMatrixSO.AutoSize = True
        Me.chkIsDiscMatrixSO.Location = New System.Drawing.Point(20, 151)
        Me.chkIsDiscMatrixSO.LockedEdit = True
        Me.chkIsDiscMatrixSO.Name = "chkIsDiscMatrixSO"
        Me.chkIsDiscMatrixSO.Size = New System.Drawing.Size(248, 18)
        Me.chkIsDiscMatrixSO.TabIndex = 8
        Me.chkIsDiscMatrixSO.TabStop = False
        Me.chkIsDiscMatrixSO.Text = "Sử dụng chính sách Chiết khấu cho Đơn hàng"
        Me.chkIsDiscMatrixSO.UseVisualStyleBackColor = True
        '
        'chkIsLockedPrice
        '
        Me.chkIsLockedPrice.AutoSize = True
        Me.chkIsLockedPrice.Location = New System.Drawing.Point(52, 128)
        Me.chkIsLockedPrice.LockedEdit = True
        Me.chkIsLockedPrice.Name = "chkIsLockedPrice"
        Me.chkIsLockedPrice.Size = New System.Drawing.Size(206, 18)
        Me.chkIsLockedPrice.TabIndex = 7
        Me.chkIsLockedPrice.TabStop = False
        Me.chkIsLockedPrice.Text = "Cấm sửa Giá bán theo chính sách giá"
        Me.chkIsLockedPrice.UseVisualStyleBackColor = True
        '
        'chkIsPriceMatrixSI
        '
        Me.chkIsPriceMatrixSI.AutoSize = True
        Me.chkIsPriceMatrixSI.Location = New System.Drawing.Point(20, 105)
        Me.chkIsPriceMatrixSI.LockedEdit = True
        Me.chkIsPriceMatrixSI.Name = "chkIsPriceMatrixSI"
        Me.chkIsPriceMatrixSI.Size = New System.Drawing.Size(240, 18)
        Me.chkIsPriceMatrixSI.TabIndex = 6
        Me.chkIsPriceMatrixSI.TabStop = False
        Me.chkIsPriceMatrixSI.Text = "Sử dụng chính sách Giá cho Phiếu bán hàng"
        Me.chkIsPriceMatrixSI.UseVisualStyleBackColor = True
        '
        'chkIsPriceMatrixSO
        '
        Me.chkIsPriceMatrixSO.AutoSize = True
        Me.chkIsPriceMatrixSO.Location = New System.Drawing.Point(20, 82)
        Me.chkIsPriceMatrixSO.LockedEdit = True
        Me.chkIsPriceMatrixSO.Name = "chkIsPriceMatrixSO"
        Me.chkIsPriceMatrixSO.Size = New System.Drawing.Size(214, 18)
        Me.chkIsPriceMatrixSO.TabIndex = 5
        Me.chkIsPriceMatrixSO.TabStop = False
        Me.chkIsPriceMatrixSO.Text = "Sử dụng chính sách Giá cho Đơn hàng"
        Me.chkIsPriceMatrixSO.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(274, 324)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 14)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Xuất khẩu"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(169, 324)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 14)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Nội địa"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtInvCodeEX
        '
        Me.txtInvCodeEX.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtInvCodeEX.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvCodeEX.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvCodeEX.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvCodeEX.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvCodeEX.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvCodeEX.Border.Class = "TextBoxBorder"
        Me.txtInvCodeEX.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvCodeEX.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInvCodeEX.FocusHighlightEnabled = True
        Me.txtInvCodeEX.IsASCII = False
        Me.txtInvCodeEX.Location = New System.Drawing.Point(274, 363)
        Me.txtInvCodeEX.LockedEdit = True
        Me.txtInvCodeEX.Name = "txtInvCodeEX"
        Me.txtInvCodeEX.PreventEnterBeep = True
        Me.txtInvCodeEX.Size = New System.Drawing.Size(100, 20)
        Me.txtInvCodeEX.TabIndex = 26
        '
        'txtInvFormEX
        '
        Me.txtInvFormEX.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtInvFormEX.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvFormEX.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvFormEX.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvFormEX.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvFormEX.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvFormEX.Border.Class = "TextBoxBorder"
        Me.txtInvFormEX.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvFormEX.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInvFormEX.FocusHighlightEnabled = True
        Me.txtInvFormEX.IsASCII = False
        Me.txtInvFormEX.Location = New System.Drawing.Point(274, 341)
        Me.txtInvFormEX.LockedEdit = True
        Me.txtInvFormEX.Name = "txtInvFormEX"
        Me.txtInvFormEX.PreventEnterBeep = True
        Me.txtInvFormEX.Size = New System.Drawing.Size(100, 20)
        Me.txtInvFormEX.TabIndex = 23
        '
        'txtInvSeriEX
        '
        Me.txtInvSeriEX.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtInvSeriEX.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvSeriEX.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvSeriEX.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvSeriEX.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvSeriEX.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvSeriEX.Border.Class = "TextBoxBorder"
        Me.txtInvSeriEX.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvSeriEX.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInvSeriEX.FocusHighlightEnabled = True
        Me.txtInvSeriEX.IsASCII = False
        Me.txtInvSeriEX.Location = New System.Drawing.Point(274, 385)
        Me.txtInvSeriEX.LockedEdit = True
        Me.txtInvSeriEX.Name = "txtInvSeriEX"
        Me.txtInvSeriEX.PreventEnterBeep = True
        Me.txtInvSeriEX.Size = New System.Drawing.Size(100, 20)
        Me.txtInvSeriEX.TabIndex = 29
        '
        'txtInvCode
        '
        Me.txtInvCode.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtInvCode.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvCode.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvCode.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvCode.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvCode.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvCode.Border.Class = "TextBoxBorder"
        Me.txtInvCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInvCode.FocusHighlightEnabled = True
        Me.txtInvCode.IsASCII = False
        Me.txtInvCode.Location = New System.Drawing.Point(169, 363)
        Me.txtInvCode.LockedEdit = True
        Me.txtInvCode.Name = "txtInvCode"
        Me.txtInvCode.PreventEnterBeep = True
        Me.txtInvCode.Size = New System.Drawing.Size(100, 20)
        Me.txtInvCode.TabIndex = 25
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 366)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 14)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Ký hiệu mẫu hóa đơn:"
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
        Me.txtInvForm.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInvForm.FocusHighlightEnabled = True
        Me.txtInvForm.IsASCII = False
        Me.txtInvForm.Location = New System.Drawing.Point(169, 341)
        Me.txtInvForm.LockedEdit = True
        Me.txtInvForm.Name = "txtInvForm"
        Me.txtInvForm.PreventEnterBeep = True
        Me.txtInvForm.Size = New System.Drawing.Size(100, 20)
        Me.txtInvForm.TabIndex = 22
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 344)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 14)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Mã mẫu hóa đơn:"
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
        Me.txtInvSeri.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInvSeri.FocusHighlightEnabled = True
        Me.txtInvSeri.IsASCII = False
        Me.txtInvSeri.Location = New System.Drawing.Point(169, 385)
        Me.txtInvSeri.LockedEdit = True
        Me.txtInvSeri.Name = "txtInvSeri"
        Me.txtInvSeri.PreventEnterBeep = True
        Me.txtInvSeri.Size = New System.Drawing.Size(100, 20)
        Me.txtInvSeri.TabIndex = 28
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 388)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 14)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Ký hiệu hóa đơn:"
        '
        'nudiDenyOverDay
        '
        Me.nudiDenyOverDay.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiDenyOverDay.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiDenyOverDay.FocusColor = System.Drawing.Color.Yellow
        Me.nudiDenyOverDay.Location = New System.Drawing.Point(301, 248)
        Me.nudiDenyOverDay.LockedEdit = True
        Me.nudiDenyOverDay.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudiDenyOverDay.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiDenyOverDay.Name = "nudiDenyOverDay"
        Me.nudiDenyOverDay.Size = New System.Drawing.Size(73, 20)
        Me.nudiDenyOverDay.TabIndex = 14
        Me.nudiDenyOverDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiDenyOverDay.ThousandsSeparator = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 251)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(259, 14)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "CẤM giao hàng cho SO khi giao QUÁ HẠN (>=ngày):"
        '
        'chkIsColorSO
        '
        Me.chkIsColorSO.AutoSize = True
        Me.chkIsColorSO.Location = New System.Drawing.Point(20, 59)
        Me.chkIsColorSO.LockedEdit = True
        Me.chkIsColorSO.Name = "chkIsColorSO"
        Me.chkIsColorSO.Size = New System.Drawing.Size(210, 18)
        Me.chkIsColorSO.TabIndex = 4
        Me.chkIsColorSO.TabStop = False
        Me.chkIsColorSO.Text = "Sử dụng cảnh báo màu cho Đơn hàng"
        Me.chkIsColorSO.UseVisualStyleBackColor = True
        '
        'nudiDebtOverDue
        '
        Me.nudiDebtOverDue.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiDebtOverDue.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiDebtOverDue.FocusColor = System.Drawing.Color.Yellow
        Me.nudiDebtOverDue.Location = New System.Drawing.Point(301, 292)
        Me.nudiDebtOverDue.LockedEdit = True
        Me.nudiDebtOverDue.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudiDebtOverDue.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiDebtOverDue.Name = "nudiDebtOverDue"
        Me.nudiDebtOverDue.Size = New System.Drawing.Size(73, 20)
        Me.nudiDebtOverDue.TabIndex = 18
        Me.nudiDebtOverDue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiDebtOverDue.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudiDebtOverDue, "0 - Không sử dụng" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Cảnh báo khi khách " & _
                "hàng có công nợ quá hạn thanh toán" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - CHờ duyệt khi khách " & _
                "hàng có công nợ quá hạn thanh toán" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Cấm bán khi khách h" & _
                "àng có công nợ quá hạn thanh toán")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 295)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(279, 14)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Quy định khi khách hàng có công nợ quá hạn thanh toán"
        '
        'nudiDebtLimit
        '
        Me.nudiDebtLimit.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiDebtLimit.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiDebtLimit.FocusColor = System.Drawing.Color.Yellow
        Me.nudiDebtLimit.Location = New System.Drawing.Point(301, 270)
        Me.nudiDebtLimit.LockedEdit = True
        Me.nudiDebtLimit.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudiDebtLimit.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiDebtLimit.Name = "nudiDebtLimit"
        Me.nudiDebtLimit.Size = New System.Drawing.Size(73, 20)
        Me.nudiDebtLimit.TabIndex = 16
        Me.nudiDebtLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiDebtLimit.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.nudiDebtLimit, "0 - Không sử dụng" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Cảnh báo khi khách hàng có công nợ vượt hạn mức" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 - CHờ duyệ" & _
                "t khi khách hàng có công nợ vượt hạn mức" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Cấm bán khi khách" & _
                " hàng có công nợ vượt hạn mức")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 273)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(254, 14)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Quy định khi khách hàng có công nợ vượt hạn mức"
        '
        'nudiDenyEarlyDay
        '
        Me.nudiDenyEarlyDay.BorderColor = System.Drawing.Color.SteelBlue
        Me.nudiDenyEarlyDay.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.nudiDenyEarlyDay.FocusColor = System.Drawing.Color.Yellow
        Me.nudiDenyEarlyDay.Location = New System.Drawing.Point(301, 226)
        Me.nudiDenyEarlyDay.LockedEdit = True
        Me.nudiDenyEarlyDay.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudiDenyEarlyDay.Minimum = New Decimal(New Integer() {-1486618625, 232830643, 0, -2147483648})
        Me.nudiDenyEarlyDay.Name = "nudiDenyEarlyDay"
        Me.nudiDenyEarlyDay.Size = New System.Drawing.Size(73, 20)
        Me.nudiDenyEarlyDay.TabIndex = 12
        Me.nudiDenyEarlyDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiDenyEarlyDay.ThousandsSeparator = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 229)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(274, 14)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "CẤM giao hàng cho SO khi giao TRƯỚC HẠN (>=ngày):"
        '
        'chkIsSOAutoClose
        '
        Me.chkIsSOAutoClose.AutoSize = True
        Me.chkIsSOAutoClose.Location = New System.Drawing.Point(215, 13)
        Me.chkIsSOAutoClose.LockedEdit = True
        Me.chkIsSOAutoClose.Name = "chkIsSOAutoClose"
        Me.chkIsSOAutoClose.Size = New System.Drawing.Size(144, 18)
        Me.chkIsSOAutoClose.TabIndex = 2
        Me.chkIsSOAutoClose.TabStop = False
        Me.chkIsSOAutoClose.Text = "Tự động đóng Đơn hàng"
        Me.chkIsSOAutoClose.UseVisualStyleBackColor = True
        '
        'chkIsSQAutoClose
        '
        Me.chkIsSQAutoClose.AutoSize = True
        Me.chkIsSQAutoClose.Location = New System.Drawing.Point(20, 13)
        Me.chkIsSQAutoClose.LockedEdit = True
        Me.chkIsSQAutoClose.Name = "chkIsSQAutoClose"
        Me.chkIsSQAutoClose.Size = New System.Drawing.Size(159, 18)
        Me.chkIsSQAutoClose.TabIndex = 1
        Me.chkIsSQAutoClose.TabStop = False
        Me.chkIsSQAutoClose.Text = "Tự động đóng Bảng báo giá"
        Me.chkIsSQAutoClose.UseVisualStyleBackColor = True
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
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 448)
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
        'SI_frmSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 733)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "SI_frmSetup"
        Me.Text = "Thiết lập thông số"
        Me.Panel1.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        CType(Me.nudiDenyOverDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiDebtOverDue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiDebtLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiDenyEarlyDay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents chkIsSOAutoClose As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsSQAutoClose As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudiDenyEarlyDay As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudiDebtOverDue As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nudiDebtLimit As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkIsColorSO As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents nudiDenyOverDay As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtInvSeri As Cyvotor.Libs.JS_TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtInvCode As Cyvotor.Libs.JS_TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtInvForm As Cyvotor.Libs.JS_TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtInvCodeEX As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtInvFormEX As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtInvSeriEX As Cyvotor.Libs.JS_TextBox
    Friend WithEvents chkIsPriceMatrixSO As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsPriceMatrixSI As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsLockedPrice As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsLockedDisc As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsDiscMatrixSI As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsDiscMatrixSO As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsDenySIOverSO As Cyvotor.Libs.JS_CheckBox
End Class
