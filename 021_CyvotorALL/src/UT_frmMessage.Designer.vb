<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UT_frmMessage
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.tvUser = New DevComponents.AdvTree.AdvTree()
        Me.NodeConnector1 = New DevComponents.AdvTree.NodeConnector()
        Me.ElementStyle1 = New DevComponents.DotNetBar.ElementStyle()
        Me.ElementStyle2 = New DevComponents.DotNetBar.ElementStyle()
        Me.ElementStyle3 = New DevComponents.DotNetBar.ElementStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.txtMessages = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.txtSubject = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.txtDocID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.txtMenuName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.cldSendDate = New Cyvotor.Libs.JS_Date()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.txtSenderID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.btnDefault = New Cyvotor.Libs.JS_Button()
        Me.btnGet = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSave = New DevComponents.DotNetBar.ButtonItem()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.tvUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 66.6287!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.3713!))
        Me.TableLayoutPanel1.Controls.Add(Me.tvUser, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 456.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(878, 456)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'tvUser
        '
        Me.tvUser.AccessibleRole = System.Windows.Forms.AccessibleRole.Outline
        Me.tvUser.AllowDrop = True
        Me.tvUser.BackColor = System.Drawing.SystemColors.Window
        Me.tvUser.BackgroundStyle.Class = "TreeBorderKey"
        Me.tvUser.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tvUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvUser.Location = New System.Drawing.Point(587, 3)
        Me.tvUser.Name = "tvUser"
        Me.tvUser.NodesConnector = Me.NodeConnector1
        Me.tvUser.NodeStyle = Me.ElementStyle1
        Me.tvUser.PathSeparator = ";"
        Me.tvUser.Size = New System.Drawing.Size(288, 450)
        Me.tvUser.Styles.Add(Me.ElementStyle1)
        Me.tvUser.Styles.Add(Me.ElementStyle2)
        Me.tvUser.Styles.Add(Me.ElementStyle3)
        Me.tvUser.TabIndex = 0
        '
        'NodeConnector1
        '
        Me.NodeConnector1.LineColor = System.Drawing.SystemColors.ControlText
        '
        'ElementStyle1
        '
        Me.ElementStyle1.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ElementStyle1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ElementStyle1.Name = "ElementStyle1"
        Me.ElementStyle1.TextColor = System.Drawing.SystemColors.ControlText
        '
        'ElementStyle2
        '
        Me.ElementStyle2.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ElementStyle2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ElementStyle2.Name = "ElementStyle2"
        '
        'ElementStyle3
        '
        Me.ElementStyle3.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ElementStyle3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ElementStyle3.Name = "ElementStyle3"
        Me.ElementStyle3.TextColor = System.Drawing.Color.Tomato
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.JS_Panel1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(578, 450)
        Me.Panel1.TabIndex = 1
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.btnDefault)
        Me.JS_Panel1.Controls.Add(Me.txtMessages)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.txtSubject)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.txtDocID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.txtMenuName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.cldSendDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtSenderID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(578, 419)
        Me.JS_Panel1.TabIndex = 2
        Me.JS_Panel1.Value = 0
        '
        'txtMessages
        '
        Me.txtMessages.BackColor = System.Drawing.SystemColors.Window
        Me.txtMessages.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMessages.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMessages.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMessages.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMessages.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMessages.Border.Class = "TextBoxBorder"
        Me.txtMessages.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMessages.FocusHighlightEnabled = True
        Me.txtMessages.IsASCII = False
        Me.txtMessages.Location = New System.Drawing.Point(95, 98)
        Me.txtMessages.LockedEdit = False
        Me.txtMessages.MaxLength = 1000
        Me.txtMessages.Multiline = True
        Me.txtMessages.Name = "txtMessages"
        Me.txtMessages.PreventEnterBeep = True
        Me.txtMessages.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMessages.Size = New System.Drawing.Size(471, 311)
        Me.txtMessages.TabIndex = 11
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label6.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label6.GradientRightToLeft = False
        Me.JS_Label6.Location = New System.Drawing.Point(12, 98)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label6.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.TabIndex = 10
        Me.JS_Label6.Text = "Nội dung:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label6.UseGradient = False
        '
        'txtSubject
        '
        Me.txtSubject.BackColor = System.Drawing.SystemColors.Window
        Me.txtSubject.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSubject.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtSubject.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSubject.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSubject.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSubject.Border.Class = "TextBoxBorder"
        Me.txtSubject.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSubject.FocusHighlightEnabled = True
        Me.txtSubject.IsASCII = False
        Me.txtSubject.Location = New System.Drawing.Point(95, 76)
        Me.txtSubject.LockedEdit = False
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.PreventEnterBeep = True
        Me.txtSubject.Size = New System.Drawing.Size(471, 20)
        Me.txtSubject.TabIndex = 9
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.JS_Label5.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label5.GradientRightToLeft = False
        Me.JS_Label5.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label5.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.TabIndex = 8
        Me.JS_Label5.Text = "Chủ đề:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label5.UseGradient = False
        '
        'txtDocID
        '
        Me.txtDocID.BackColor = System.Drawing.SystemColors.Window
        Me.txtDocID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDocID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocID.Border.Class = "TextBoxBorder"
        Me.txtDocID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDocID.FocusHighlightEnabled = True
        Me.txtDocID.IsASCII = False
        Me.txtDocID.Location = New System.Drawing.Point(95, 54)
        Me.txtDocID.LockedEdit = False
        Me.txtDocID.Name = "txtDocID"
        Me.txtDocID.PreventEnterBeep = True
        Me.txtDocID.ReadOnly = True
        Me.txtDocID.Size = New System.Drawing.Size(269, 20)
        Me.txtDocID.TabIndex = 7
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label4.GradientRightToLeft = False
        Me.JS_Label4.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label4.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.TabIndex = 6
        Me.JS_Label4.Text = "Chứng từ:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label4.UseGradient = False
        '
        'txtMenuName
        '
        Me.txtMenuName.BackColor = System.Drawing.SystemColors.Window
        Me.txtMenuName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMenuName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMenuName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMenuName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMenuName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMenuName.Border.Class = "TextBoxBorder"
        Me.txtMenuName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMenuName.FocusHighlightEnabled = True
        Me.txtMenuName.IsASCII = False
        Me.txtMenuName.Location = New System.Drawing.Point(95, 32)
        Me.txtMenuName.LockedEdit = False
        Me.txtMenuName.Name = "txtMenuName"
        Me.txtMenuName.PreventEnterBeep = True
        Me.txtMenuName.ReadOnly = True
        Me.txtMenuName.Size = New System.Drawing.Size(269, 20)
        Me.txtMenuName.TabIndex = 5
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label3.GradientRightToLeft = False
        Me.JS_Label3.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label3.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.TabIndex = 4
        Me.JS_Label3.Text = "Đường dẫn:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label3.UseGradient = False
        '
        'cldSendDate
        '
        '
        '
        '
        Me.cldSendDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldSendDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldSendDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldSendDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldSendDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldSendDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldSendDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cldSendDate.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.IncludeLiterals
        Me.cldSendDate.FocusHighlightColor = System.Drawing.Color.Yellow
        Me.cldSendDate.FocusHighlightEnabled = True
        Me.cldSendDate.Format = "dd/MM/yyyy"
        Me.cldSendDate.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.cldSendDate.Location = New System.Drawing.Point(284, 10)
        Me.cldSendDate.LockedEdit = False
        Me.cldSendDate.Mask = "00/00/0000"
        Me.cldSendDate.Name = "cldSendDate"
        Me.cldSendDate.ReadOnly = True
        Me.cldSendDate.Size = New System.Drawing.Size(80, 20)
        Me.cldSendDate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cldSendDate.TabIndex = 3
        Me.cldSendDate.Text = "12012014"
        Me.cldSendDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.cldSendDate.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludeLiterals
        Me.cldSendDate.Value = New Date(2014, 1, 12, 0, 0, 0, 0)
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label2.GradientRightToLeft = False
        Me.JS_Label2.Location = New System.Drawing.Point(201, 10)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label2.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.TabIndex = 2
        Me.JS_Label2.Text = "Ngày gửi:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label2.UseGradient = False
        '
        'txtSenderID
        '
        Me.txtSenderID.BackColor = System.Drawing.SystemColors.Window
        Me.txtSenderID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSenderID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtSenderID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSenderID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSenderID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSenderID.Border.Class = "TextBoxBorder"
        Me.txtSenderID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSenderID.FocusHighlightEnabled = True
        Me.txtSenderID.IsASCII = False
        Me.txtSenderID.Location = New System.Drawing.Point(95, 10)
        Me.txtSenderID.LockedEdit = False
        Me.txtSenderID.Name = "txtSenderID"
        Me.txtSenderID.PreventEnterBeep = True
        Me.txtSenderID.ReadOnly = True
        Me.txtSenderID.Size = New System.Drawing.Size(100, 20)
        Me.txtSenderID.TabIndex = 1
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Người gửi:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Location = New System.Drawing.Point(0, 419)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(578, 5)
        Me.Label1.TabIndex = 1
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddEnable = True
        Me.JS_ActionBar1.AddImage = My.Resources.Resources.email_go
        Me.JS_ActionBar1.AddText = "&Gửi"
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
        Me.JS_ActionBar1.CloseText = "Không gửi"
        Me.JS_ActionBar1.CloseVisible = True
        Me.JS_ActionBar1.DelEnable = True
        Me.JS_ActionBar1.DelText = "&Xóa"
        Me.JS_ActionBar1.DelVisible = False
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.EditText = "Gửi"
        Me.JS_ActionBar1.EditVisible = False
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 424)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = False
        Me.JS_ActionBar1.Size = New System.Drawing.Size(578, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 0
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'btnDefault
        '
        Me.btnDefault.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDefault.AutoExpandOnClick = True
        Me.btnDefault.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnDefault.Location = New System.Drawing.Point(487, 9)
        Me.btnDefault.LockedEdit = False
        Me.btnDefault.Name = "btnDefault"
        Me.btnDefault.Size = New System.Drawing.Size(80, 23)
        Me.btnDefault.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnDefault.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnGet, Me.btnSave})
        Me.btnDefault.Symbol = ChrW(61648)
        Me.btnDefault.SymbolSize = 12.0!
        Me.btnDefault.TabIndex = 12
        Me.btnDefault.Tag2 = Nothing
        Me.btnDefault.Text = "Mặc định"
        '
        'btnGet
        '
        Me.btnGet.GlobalItem = False
        Me.btnGet.Name = "btnGet"
        Me.btnGet.Symbol = ChrW(61587)
        Me.btnGet.SymbolSize = 12.0!
        Me.btnGet.Text = "Lấy mặc định"
        '
        'btnSave
        '
        Me.btnSave.GlobalItem = False
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Symbol = ChrW(61465)
        Me.btnSave.SymbolSize = 12.0!
        Me.btnSave.Text = "Lưu mặc định"
        '
        'UT_frmMessage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 462)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "UT_frmMessage"
        Me.Text = "Gửi thông báo"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.tvUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tvUser As DevComponents.AdvTree.AdvTree
    Friend WithEvents NodeConnector1 As DevComponents.AdvTree.NodeConnector
    Friend WithEvents ElementStyle1 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldSendDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtSenderID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtMenuName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtMessages As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label6 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtSubject As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDocID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents ElementStyle2 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents ElementStyle3 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents btnDefault As Cyvotor.Libs.JS_Button
    Friend WithEvents btnGet As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonItem
End Class
