<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CF_frmItemProList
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()

        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.cmbItemID = New Cyvotor.Libs.JS_ComboEx()
        Me.txtItemName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.txtHQItemID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.txtHQItemName1 = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.txtHQItemName2 = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.nudTLenght = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.nudTWidth = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.nudBLenght = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label()
        Me.nudBWidth = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label()
        Me.nudHeight = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label()
        Me.nudWeight = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label()
        Me.nudCapacity = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label12 = New Cyvotor.Libs.JS_Label()
        Me.nudAcreage = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label13 = New Cyvotor.Libs.JS_Label()
        Me.txtStyle = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label14 = New Cyvotor.Libs.JS_Label()
        Me.txtSizeID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label15 = New Cyvotor.Libs.JS_Label()
        Me.cmbColorID = New Cyvotor.Libs.JS_ComboEx()
        Me.txtColorName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dgvList = New Cyvotor.Libs.JS_GridX()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.JS_Panel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Controls.Add(Me.cmbItemID)
        Me.JS_Panel1.Controls.Add(Me.txtItemName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtHQItemID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.txtHQItemName1)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.txtHQItemName2)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.nudTLenght)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.nudTWidth)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.nudBLenght)
        Me.JS_Panel1.Controls.Add(Me.JS_Label8)
        Me.JS_Panel1.Controls.Add(Me.nudBWidth)
        Me.JS_Panel1.Controls.Add(Me.JS_Label9)
        Me.JS_Panel1.Controls.Add(Me.nudHeight)
        Me.JS_Panel1.Controls.Add(Me.JS_Label10)
        Me.JS_Panel1.Controls.Add(Me.nudWeight)
        Me.JS_Panel1.Controls.Add(Me.JS_Label11)
        Me.JS_Panel1.Controls.Add(Me.nudCapacity)
        Me.JS_Panel1.Controls.Add(Me.JS_Label12)
        Me.JS_Panel1.Controls.Add(Me.nudAcreage)
        Me.JS_Panel1.Controls.Add(Me.JS_Label13)
        Me.JS_Panel1.Controls.Add(Me.txtStyle)
        Me.JS_Panel1.Controls.Add(Me.JS_Label14)
        Me.JS_Panel1.Controls.Add(Me.txtSizeID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label15)
        Me.JS_Panel1.Controls.Add(Me.cmbColorID)
        Me.JS_Panel1.Controls.Add(Me.txtColorName)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(760, 262)
        Me.JS_Panel1.TabIndex = 0
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.Location = New System.Drawing.Point(12, 12)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(130, 20)
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Mã hàng:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'cmbItemID
        '
        Me.cmbItemID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbItemID.ColumnShow = CType(2, Byte)
        Me.cmbItemID.IsASCII = True
        Me.cmbItemID.Location = New System.Drawing.Point(146, 12)
        Me.cmbItemID.LockedEdit = True
        Me.cmbItemID.Name = "cmbItemID"
        Me.cmbItemID.Size = New System.Drawing.Size(100, 20)
        Me.cmbItemID.TabIndex = 1
        '
        'txtItemName
        '
        Me.txtItemName.Enabled = False
        Me.txtItemName.IsASCII = False
        Me.txtItemName.Location = New System.Drawing.Point(252, 12)
        Me.txtItemName.LockedEdit = False
        Me.txtItemName.MaxLength = 250
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.Size = New System.Drawing.Size(295, 20)
        Me.txtItemName.TabIndex = 2
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.Location = New System.Drawing.Point(12, 34)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(130, 20)
        Me.JS_Label2.TabIndex = 3
        Me.JS_Label2.Text = "Mã hàng HQ:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'txtHQItemID
        '
        Me.txtHQItemID.IsASCII = False
        Me.txtHQItemID.Location = New System.Drawing.Point(146, 34)
        Me.txtHQItemID.LockedEdit = True
        Me.txtHQItemID.MaxLength = 50
        Me.txtHQItemID.Name = "txtHQItemID"
        Me.txtHQItemID.Size = New System.Drawing.Size(200, 20)
        Me.txtHQItemID.TabIndex = 4
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.Location = New System.Drawing.Point(12, 56)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(130, 20)
        Me.JS_Label3.TabIndex = 5
        Me.JS_Label3.Text = "Tên hàng HQ 1:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'txtHQItemName1
        '
        Me.txtHQItemName1.IsASCII = False
        Me.txtHQItemName1.Location = New System.Drawing.Point(146, 56)
        Me.txtHQItemName1.LockedEdit = True
        Me.txtHQItemName1.MaxLength = 250
        Me.txtHQItemName1.Name = "txtHQItemName1"
        Me.txtHQItemName1.Size = New System.Drawing.Size(401, 20)
        Me.txtHQItemName1.TabIndex = 6
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.Location = New System.Drawing.Point(12, 78)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(130, 20)
        Me.JS_Label4.TabIndex = 7
        Me.JS_Label4.Text = "Tên hàng HQ 2:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'txtHQItemName2
        '
        Me.txtHQItemName2.IsASCII = False
        Me.txtHQItemName2.Location = New System.Drawing.Point(146, 78)
        Me.txtHQItemName2.LockedEdit = True
        Me.txtHQItemName2.MaxLength = 250
        Me.txtHQItemName2.Name = "txtHQItemName2"
        Me.txtHQItemName2.Size = New System.Drawing.Size(401, 20)
        Me.txtHQItemName2.TabIndex = 8
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.Location = New System.Drawing.Point(12, 100)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(130, 20)
        Me.JS_Label5.TabIndex = 9
        Me.JS_Label5.Text = "Dài trên:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'nudTLenght
        '
        Me.nudTLenght.DecimalPlaces = 2
        Me.nudTLenght.Location = New System.Drawing.Point(146, 100)
        Me.nudTLenght.LockedEdit = True
        Me.nudTLenght.Name = "nudTLenght"
        Me.nudTLenght.Size = New System.Drawing.Size(100, 20)
        Me.nudTLenght.TabIndex = 10
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.Location = New System.Drawing.Point(252, 100)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(130, 20)
        Me.JS_Label6.TabIndex = 11
        Me.JS_Label6.Text = "Rộng trên:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'nudTWidth
        '
        Me.nudTWidth.DecimalPlaces = 2
        Me.nudTWidth.Location = New System.Drawing.Point(386, 100)
        Me.nudTWidth.LockedEdit = True
        Me.nudTWidth.Name = "nudTWidth"
        Me.nudTWidth.Size = New System.Drawing.Size(100, 20)
        Me.nudTWidth.TabIndex = 12
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.Location = New System.Drawing.Point(12, 122)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(130, 20)
        Me.JS_Label7.TabIndex = 13
        Me.JS_Label7.Text = "Dài dưới:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label7.UseGradient = False
        '
        'nudBLenght
        '
        Me.nudBLenght.DecimalPlaces = 2
        Me.nudBLenght.Location = New System.Drawing.Point(146, 122)
        Me.nudBLenght.LockedEdit = True
        Me.nudBLenght.Name = "nudBLenght"
        Me.nudBLenght.Size = New System.Drawing.Size(100, 20)
        Me.nudBLenght.TabIndex = 14
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.Location = New System.Drawing.Point(252, 122)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(130, 20)
        Me.JS_Label8.TabIndex = 15
        Me.JS_Label8.Text = "Rộng dưới:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label8.UseGradient = False
        '
        'nudBWidth
        '
        Me.nudBWidth.DecimalPlaces = 2
        Me.nudBWidth.Location = New System.Drawing.Point(386, 122)
        Me.nudBWidth.LockedEdit = True
        Me.nudBWidth.Name = "nudBWidth"
        Me.nudBWidth.Size = New System.Drawing.Size(100, 20)
        Me.nudBWidth.TabIndex = 16
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.Location = New System.Drawing.Point(12, 144)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(130, 20)
        Me.JS_Label9.TabIndex = 17
        Me.JS_Label9.Text = "Chiều cao:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label9.UseGradient = False
        '
        'nudHeight
        '
        Me.nudHeight.DecimalPlaces = 2
        Me.nudHeight.Location = New System.Drawing.Point(146, 144)
        Me.nudHeight.LockedEdit = True
        Me.nudHeight.Name = "nudHeight"
        Me.nudHeight.Size = New System.Drawing.Size(100, 20)
        Me.nudHeight.TabIndex = 18
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.Location = New System.Drawing.Point(252, 144)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(130, 20)
        Me.JS_Label10.TabIndex = 19
        Me.JS_Label10.Text = "Khối lượng:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label10.UseGradient = False
        '
        'nudWeight
        '
        Me.nudWeight.DecimalPlaces = 2
        Me.nudWeight.Location = New System.Drawing.Point(386, 144)
        Me.nudWeight.LockedEdit = True
        Me.nudWeight.Name = "nudWeight"
        Me.nudWeight.Size = New System.Drawing.Size(100, 20)
        Me.nudWeight.TabIndex = 20
        '
        'JS_Label11
        '
        Me.JS_Label11.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.Location = New System.Drawing.Point(12, 166)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(130, 20)
        Me.JS_Label11.TabIndex = 21
        Me.JS_Label11.Text = "Thể tích:"
        Me.JS_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label11.UseGradient = False
        '
        'nudCapacity
        '
        Me.nudCapacity.DecimalPlaces = 2
        Me.nudCapacity.Location = New System.Drawing.Point(146, 166)
        Me.nudCapacity.LockedEdit = True
        Me.nudCapacity.Name = "nudCapacity"
        Me.nudCapacity.Size = New System.Drawing.Size(100, 20)
        Me.nudCapacity.TabIndex = 22
        '
        'JS_Label12
        '
        Me.JS_Label12.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.ForeColor = System.Drawing.Color.White
        Me.JS_Label12.Location = New System.Drawing.Point(252, 166)
        Me.JS_Label12.Name = "JS_Label12"
        Me.JS_Label12.Size = New System.Drawing.Size(130, 20)
        Me.JS_Label12.TabIndex = 23
        Me.JS_Label12.Text = "Diện tích:"
        Me.JS_Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label12.UseGradient = False
        '
        'nudAcreage
        '
        Me.nudAcreage.DecimalPlaces = 2
        Me.nudAcreage.Location = New System.Drawing.Point(386, 166)
        Me.nudAcreage.LockedEdit = True
        Me.nudAcreage.Name = "nudAcreage"
        Me.nudAcreage.Size = New System.Drawing.Size(100, 20)
        Me.nudAcreage.TabIndex = 24
        '
        'JS_Label13
        '
        Me.JS_Label13.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label13.ForeColor = System.Drawing.Color.White
        Me.JS_Label13.Location = New System.Drawing.Point(12, 188)
        Me.JS_Label13.Name = "JS_Label13"
        Me.JS_Label13.Size = New System.Drawing.Size(130, 20)
        Me.JS_Label13.TabIndex = 25
        Me.JS_Label13.Text = "Kiểu dáng:"
        Me.JS_Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label13.UseGradient = False
        '
        'txtStyle
        '
        Me.txtStyle.IsASCII = False
        Me.txtStyle.Location = New System.Drawing.Point(146, 188)
        Me.txtStyle.LockedEdit = True
        Me.txtStyle.MaxLength = 50
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.Size = New System.Drawing.Size(200, 20)
        Me.txtStyle.TabIndex = 26
        '
        'JS_Label14
        '
        Me.JS_Label14.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label14.ForeColor = System.Drawing.Color.White
        Me.JS_Label14.Location = New System.Drawing.Point(12, 210)
        Me.JS_Label14.Name = "JS_Label14"
        Me.JS_Label14.Size = New System.Drawing.Size(130, 20)
        Me.JS_Label14.TabIndex = 27
        Me.JS_Label14.Text = "Size:"
        Me.JS_Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label14.UseGradient = False
        '
        'txtSizeID
        '
        Me.txtSizeID.IsASCII = False
        Me.txtSizeID.Location = New System.Drawing.Point(146, 210)
        Me.txtSizeID.LockedEdit = True
        Me.txtSizeID.MaxLength = 20
        Me.txtSizeID.Name = "txtSizeID"
        Me.txtSizeID.Size = New System.Drawing.Size(100, 20)
        Me.txtSizeID.TabIndex = 28
        '
        'JS_Label15
        '
        Me.JS_Label15.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label15.ForeColor = System.Drawing.Color.White
        Me.JS_Label15.Location = New System.Drawing.Point(12, 232)
        Me.JS_Label15.Name = "JS_Label15"
        Me.JS_Label15.Size = New System.Drawing.Size(130, 20)
        Me.JS_Label15.TabIndex = 29
        Me.JS_Label15.Text = "Mã màu:"
        Me.JS_Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label15.UseGradient = False
        '
        'cmbColorID
        '
        Me.cmbColorID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbColorID.ColumnShow = CType(2, Byte)
        Me.cmbColorID.IsASCII = True
        Me.cmbColorID.Location = New System.Drawing.Point(146, 232)
        Me.cmbColorID.LockedEdit = True
        Me.cmbColorID.Name = "cmbColorID"
        Me.cmbColorID.Size = New System.Drawing.Size(100, 20)
        Me.cmbColorID.TabIndex = 30
        '
        'txtColorName
        '
        Me.txtColorName.Enabled = False
        Me.txtColorName.IsASCII = False
        Me.txtColorName.Location = New System.Drawing.Point(252, 232)
        Me.txtColorName.LockedEdit = False
        Me.txtColorName.MaxLength = 250
        Me.txtColorName.Name = "txtColorName"
        Me.txtColorName.Size = New System.Drawing.Size(295, 20)
        Me.txtColorName.TabIndex = 31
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
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvList)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabIndex = 4
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        Me.dgvList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvList.AutoColumnsName = True
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvList.IsMenu = True
        Me.dgvList.LockedEdit = False
        Me.dgvList.IsUsedID = True
        Me.dgvList.IsUseSearchBar = True
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvList.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.JS_ActionBar1)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.JS_Panel1)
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
        'CF_frmItemProList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(766, 480)
        Me.Controls.Add(Me.Panel2)
        Me.KeyPreview = True
        Me.Name = "CF_frmItemProList"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Status = CType(3, Byte)
        Me.Text = "Item Pro List"
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel

    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbItemID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents txtItemName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtHQItemID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtHQItemName1 As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtHQItemName2 As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudTLenght As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label6 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudTWidth As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudBLenght As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label8 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudBWidth As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label9 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudHeight As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label10 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudWeight As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label11 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudCapacity As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label12 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudAcreage As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label13 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtStyle As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label14 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtSizeID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label15 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbColorID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents txtColorName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dgvList As Cyvotor.Libs.JS_GridX
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
