<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RM_frmVIPList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RM_frmVIPList))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.txtVIPTypeName = New Cyvotor.Libs.JS_TextBox()
        Me.cmbVIPTypeID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.txtVIPID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.txtVIPEmail = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.txtVIPAddress = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.txtVIPName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.txtVIPMobile = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.txtVIPRowID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dgvList = New Cyvotor.Libs.JS_GridX()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.cldBirthday = New Cyvotor.Libs.JS_Date()
        Me.JS_Panel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.cldBirthday)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.txtVIPTypeName)
        Me.JS_Panel1.Controls.Add(Me.cmbVIPTypeID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.txtVIPID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.txtVIPEmail)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.txtVIPAddress)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.txtVIPName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtVIPMobile)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Controls.Add(Me.txtVIPRowID)
        Me.JS_Panel1.Location = New System.Drawing.Point(6, 9)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(750, 88)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'txtVIPTypeName
        '
        Me.txtVIPTypeName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtVIPTypeName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPTypeName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtVIPTypeName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPTypeName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPTypeName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPTypeName.Border.Class = "TextBoxBorder"
        Me.txtVIPTypeName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVIPTypeName.Enabled = False
        Me.txtVIPTypeName.FocusHighlightEnabled = True
        Me.txtVIPTypeName.IsASCII = False
        Me.txtVIPTypeName.Location = New System.Drawing.Point(486, 12)
        Me.txtVIPTypeName.LockedEdit = False
        Me.txtVIPTypeName.MaxLength = 100
        Me.txtVIPTypeName.Name = "txtVIPTypeName"
        Me.txtVIPTypeName.PreventEnterBeep = True
        Me.txtVIPTypeName.Size = New System.Drawing.Size(254, 20)
        Me.txtVIPTypeName.TabIndex = 5
        '
        'cmbVIPTypeID
        '
        Me.cmbVIPTypeID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.cmbVIPTypeID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVIPTypeID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbVIPTypeID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVIPTypeID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVIPTypeID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbVIPTypeID.Border.Class = "TextBoxBorder"
        Me.cmbVIPTypeID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cmbVIPTypeID.Cached = Nothing
        Me.cmbVIPTypeID.CacheID = Nothing
        Me.cmbVIPTypeID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbVIPTypeID.ColumnHeadersVisible = True
        Me.cmbVIPTypeID.ColumnShow = CType(2, Byte)
        Me.cmbVIPTypeID.FillterVisible = False
        Me.cmbVIPTypeID.FocusHighlightEnabled = True
        Me.cmbVIPTypeID.iAllow = CType(0, Byte)
        Me.cmbVIPTypeID.iOption = CType(0, Byte)
        Me.cmbVIPTypeID.IsASCII = True
        Me.cmbVIPTypeID.IsEmbed = False
        Me.cmbVIPTypeID.IsUseSP = False
        Me.cmbVIPTypeID.Location = New System.Drawing.Point(381, 12)
        Me.cmbVIPTypeID.LockedEdit = True
        Me.cmbVIPTypeID.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbVIPTypeID.Name = "cmbVIPTypeID"
        Me.cmbVIPTypeID.PreventEnterBeep = True
        Me.cmbVIPTypeID.RowHeadersVisible = True
        Me.cmbVIPTypeID.SelectedIndex = -1
        Me.cmbVIPTypeID.SelectedValue = ""
        Me.cmbVIPTypeID.Size = New System.Drawing.Size(96, 20)
        Me.cmbVIPTypeID.SQLSearchID = Nothing
        Me.cmbVIPTypeID.SQLValueMember = Nothing
        Me.cmbVIPTypeID.TabIndex = 4
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(316, 12)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(62, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 3
        Me.JS_Label6.Text = "Phân loại:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'txtVIPID
        '
        Me.txtVIPID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtVIPID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtVIPID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPID.Border.Class = "TextBoxBorder"
        Me.txtVIPID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVIPID.FocusHighlightEnabled = True
        Me.txtVIPID.IsASCII = False
        Me.txtVIPID.Location = New System.Drawing.Point(540, 56)
        Me.txtVIPID.LockedEdit = True
        Me.txtVIPID.MaxLength = 100
        Me.txtVIPID.Name = "txtVIPID"
        Me.txtVIPID.PreventEnterBeep = True
        Me.txtVIPID.Size = New System.Drawing.Size(200, 20)
        Me.txtVIPID.TabIndex = 15
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(486, 56)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(52, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 14
        Me.JS_Label5.Text = "CMND:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'txtVIPEmail
        '
        Me.txtVIPEmail.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtVIPEmail.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPEmail.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtVIPEmail.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPEmail.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPEmail.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPEmail.Border.Class = "TextBoxBorder"
        Me.txtVIPEmail.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVIPEmail.FocusHighlightEnabled = True
        Me.txtVIPEmail.IsASCII = False
        Me.txtVIPEmail.Location = New System.Drawing.Point(540, 34)
        Me.txtVIPEmail.LockedEdit = True
        Me.txtVIPEmail.MaxLength = 100
        Me.txtVIPEmail.Name = "txtVIPEmail"
        Me.txtVIPEmail.PreventEnterBeep = True
        Me.txtVIPEmail.Size = New System.Drawing.Size(200, 20)
        Me.txtVIPEmail.TabIndex = 13
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(486, 34)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(52, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 12
        Me.JS_Label4.Text = "Email:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'txtVIPAddress
        '
        Me.txtVIPAddress.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtVIPAddress.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPAddress.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtVIPAddress.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPAddress.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPAddress.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPAddress.Border.Class = "TextBoxBorder"
        Me.txtVIPAddress.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVIPAddress.FocusHighlightEnabled = True
        Me.txtVIPAddress.IsASCII = False
        Me.txtVIPAddress.Location = New System.Drawing.Point(128, 56)
        Me.txtVIPAddress.LockedEdit = True
        Me.txtVIPAddress.MaxLength = 100
        Me.txtVIPAddress.Name = "txtVIPAddress"
        Me.txtVIPAddress.PreventEnterBeep = True
        Me.txtVIPAddress.Size = New System.Drawing.Size(349, 20)
        Me.txtVIPAddress.TabIndex = 11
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
        Me.JS_Label3.Size = New System.Drawing.Size(114, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 10
        Me.JS_Label3.Text = "Địa chỉ:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'txtVIPName
        '
        Me.txtVIPName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtVIPName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtVIPName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPName.Border.Class = "TextBoxBorder"
        Me.txtVIPName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVIPName.FocusHighlightEnabled = True
        Me.txtVIPName.IsASCII = False
        Me.txtVIPName.Location = New System.Drawing.Point(128, 34)
        Me.txtVIPName.LockedEdit = True
        Me.txtVIPName.MaxLength = 100
        Me.txtVIPName.Name = "txtVIPName"
        Me.txtVIPName.PreventEnterBeep = True
        Me.txtVIPName.Size = New System.Drawing.Size(179, 20)
        Me.txtVIPName.TabIndex = 7
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(12, 34)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(114, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 6
        Me.JS_Label2.Text = "Tên khách hàng:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'txtVIPMobile
        '
        Me.txtVIPMobile.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtVIPMobile.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPMobile.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtVIPMobile.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPMobile.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPMobile.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPMobile.Border.Class = "TextBoxBorder"
        Me.txtVIPMobile.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVIPMobile.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVIPMobile.FocusHighlightEnabled = True
        Me.txtVIPMobile.IsASCII = True
        Me.txtVIPMobile.Location = New System.Drawing.Point(128, 12)
        Me.txtVIPMobile.LockedEdit = True
        Me.txtVIPMobile.MaxLength = 25
        Me.txtVIPMobile.Name = "txtVIPMobile"
        Me.txtVIPMobile.PreventEnterBeep = True
        Me.txtVIPMobile.Size = New System.Drawing.Size(179, 20)
        Me.txtVIPMobile.TabIndex = 1
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(12, 12)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(114, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Số điện thoại:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'txtVIPRowID
        '
        Me.txtVIPRowID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtVIPRowID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPRowID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtVIPRowID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPRowID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPRowID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVIPRowID.Border.Class = "TextBoxBorder"
        Me.txtVIPRowID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVIPRowID.FocusHighlightEnabled = True
        Me.txtVIPRowID.IsASCII = False
        Me.txtVIPRowID.Location = New System.Drawing.Point(207, 12)
        Me.txtVIPRowID.LockedEdit = False
        Me.txtVIPRowID.Name = "txtVIPRowID"
        Me.txtVIPRowID.PreventEnterBeep = True
        Me.txtVIPRowID.Size = New System.Drawing.Size(100, 20)
        Me.txtVIPRowID.TabIndex = 2
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddEnable = True
        Me.JS_ActionBar1.AddImage = CType(resources.GetObject("JS_ActionBar1.AddImage"), System.Drawing.Image)
        Me.JS_ActionBar1.AddText = "&Thêm"
        Me.JS_ActionBar1.AddVisible = True
        Me.JS_ActionBar1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.JS_ActionBar1.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBar1.BarVisible = True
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
        Me.JS_ActionBar1.DelVisible = True
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(6, 103)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = True
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(750, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 1
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.dgvList)
        Me.Panel1.Location = New System.Drawing.Point(6, 135)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(750, 351)
        Me.Panel1.TabIndex = 2
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Linen
        Me.dgvList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvList.AutoColumnsName = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvList.ControlAutoShow = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.EnabledTop = True
        Me.dgvList.EnterMode = Libs.JS_Grid.EnterModeValue.None
        Me.dgvList.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvList.IsFindAuto = True
        Me.dgvList.IsHideZero = False
        Me.dgvList.IsMenu = True
        Me.dgvList.IsSearchBarEnable = True
        Me.dgvList.IsShow = False
        Me.dgvList.IsUseAdvMenu = False
        Me.dgvList.IsUsedID = True
        Me.dgvList.IsUseSearchBar = True
        Me.dgvList.IsUseSummaryBar = True
        Me.dgvList.Location = New System.Drawing.Point(0, 0)
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.Size = New System.Drawing.Size(750, 351)
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvList.SQLException = ""
        Me.dgvList.SQLNoRow = ""
        Me.dgvList.SQLOrder = ""
        Me.dgvList.SQLResult = ""
        Me.dgvList.SQLSelect = ""
        Me.dgvList.SQLWhere = ""
        Me.dgvList.TabIndex = 0
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label7.GradientRightToLeft = False
        Me.JS_Label7.Location = New System.Drawing.Point(316, 34)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(62, 20)
        Me.JS_Label7.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.TabIndex = 8
        Me.JS_Label7.Text = "Sinh nhật:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'cldBirthday
        '
        '
        '
        '
        Me.cldBirthday.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldBirthday.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldBirthday.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldBirthday.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldBirthday.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldBirthday.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldBirthday.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldBirthday.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldBirthday.FocusHighlightEnabled = True
        Me.cldBirthday.Format = "dd/MM/yyyy"
        Me.cldBirthday.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldBirthday.Location = New System.Drawing.Point(381, 34)
        Me.cldBirthday.LockedEdit = True
        Me.cldBirthday.Mask = "00/00/0000"
        Me.cldBirthday.Name = "cldBirthday"
        Me.cldBirthday.Size = New System.Drawing.Size(96, 20)
        Me.cldBirthday.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.cldBirthday.TabIndex = 9
        Me.cldBirthday.Text = "01102015"
        Me.cldBirthday.Value = New Date(2015, 10, 1, 0, 0, 0, 0)
        '
        'RM_frmVIPList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(762, 492)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Controls.Add(Me.JS_Panel1)
        Me.KeyPreview = True
        Me.Name = "RM_frmVIPList"
        Me.Status = CType(3, Byte)
        Me.Text = "Khách hàng thân thiết"
        Me.JS_Panel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Libs.JS_Panel
    Friend WithEvents JS_ActionBar1 As Libs.JS_ActionBar
    Friend WithEvents JS_Label1 As Libs.JS_Label
    Friend WithEvents txtVIPMobile As Libs.JS_TextBox
    Friend WithEvents txtVIPName As Libs.JS_TextBox
    Friend WithEvents JS_Label2 As Libs.JS_Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dgvList As Libs.JS_GridX
    Friend WithEvents txtVIPAddress As Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Libs.JS_Label
    Friend WithEvents txtVIPID As Libs.JS_TextBox
    Friend WithEvents JS_Label5 As Libs.JS_Label
    Friend WithEvents txtVIPEmail As Libs.JS_TextBox
    Friend WithEvents JS_Label4 As Libs.JS_Label
    Friend WithEvents JS_Label6 As Libs.JS_Label
    Friend WithEvents txtVIPTypeName As Libs.JS_TextBox
    Friend WithEvents cmbVIPTypeID As Libs.JS_ComboEx
    Friend WithEvents txtVIPRowID As Libs.JS_TextBox
    Friend WithEvents cldBirthday As Libs.JS_Date
    Friend WithEvents JS_Label7 As Libs.JS_Label
End Class
