<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UT_frmMessageList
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tvUser = New DevComponents.AdvTree.AdvTree()
        Me.NodeConnector1 = New DevComponents.AdvTree.NodeConnector()
        Me.ElementStyle1 = New DevComponents.DotNetBar.ElementStyle()
        Me.ElementStyle2 = New DevComponents.DotNetBar.ElementStyle()
        Me.ElementStyle3 = New DevComponents.DotNetBar.ElementStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvOutbox = New Cyvotor.Libs.JS_GridX()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvInbox = New Cyvotor.Libs.JS_GridX()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtMsg = New Cyvotor.Libs.JS_TextBox()
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvView = New Cyvotor.Libs.JS_GridX()
        Me.Panel1.SuspendLayout()
        CType(Me.tvUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.dgvOutbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel1.SuspendLayout()
        CType(Me.dgvInbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        CType(Me.dgvView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tvUser)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(250, 461)
        Me.Panel1.TabIndex = 0
        '
        'tvUser
        '
        Me.tvUser.AccessibleRole = System.Windows.Forms.AccessibleRole.Outline
        Me.tvUser.AllowDrop = True
        Me.tvUser.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.tvUser.BackgroundStyle.Class = "TreeBorderKey"
        Me.tvUser.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tvUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvUser.Location = New System.Drawing.Point(0, 0)
        Me.tvUser.Name = "tvUser"
        Me.tvUser.NodesConnector = Me.NodeConnector1
        Me.tvUser.NodeStyle = Me.ElementStyle1
        Me.tvUser.PathSeparator = ";"
        Me.tvUser.Size = New System.Drawing.Size(250, 461)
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
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(255, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(5, 461)
        Me.Label1.TabIndex = 0
        '
        'SuperTabControl1
        '
        '
        '
        '
        Me.SuperTabControl1.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.SuperTabControl1.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl1.ControlBox.Name = ""
        Me.SuperTabControl1.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl1.ControlBox.MenuBox, Me.SuperTabControl1.ControlBox.CloseBox})
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel3)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel1)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel2)
        Me.SuperTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.ReorderTabsEnabled = True
        Me.SuperTabControl1.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl1.SelectedTabIndex = 0
        Me.SuperTabControl1.Size = New System.Drawing.Size(604, 318)
        Me.SuperTabControl1.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl1.TabIndex = 0
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem3, Me.SuperTabItem1, Me.SuperTabItem2})
        Me.SuperTabControl1.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.[Default]
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.dgvOutbox)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(604, 295)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        '
        'dgvOutbox
        '
        Me.dgvOutbox.AllowUserToAddRows = False
        Me.dgvOutbox.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Linen
        Me.dgvOutbox.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvOutbox.AutoColumnsName = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOutbox.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvOutbox.ControlAutoShow = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvOutbox.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvOutbox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvOutbox.EnabledTop = True
        Me.dgvOutbox.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
        Me.dgvOutbox.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvOutbox.IsHideZero = True
        Me.dgvOutbox.IsMenu = True
        Me.dgvOutbox.IsSearchBarEnable = True
        Me.dgvOutbox.IsShow = False
        Me.dgvOutbox.IsUseAdvMenu = False
        Me.dgvOutbox.IsUsedID = False
        Me.dgvOutbox.IsUseSearchBar = True
        Me.dgvOutbox.IsUseSummaryBar = True
        Me.dgvOutbox.Location = New System.Drawing.Point(0, 0)
        Me.dgvOutbox.LockedEdit = False
        Me.dgvOutbox.Name = "dgvOutbox"
        Me.dgvOutbox.ShowRowNumber = True
        Me.dgvOutbox.Size = New System.Drawing.Size(604, 295)
        Me.dgvOutbox.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvOutbox.SQLException = ""
        Me.dgvOutbox.SQLNoRow = ""
        Me.dgvOutbox.SQLOrder = ""
        Me.dgvOutbox.SQLResult = ""
        Me.dgvOutbox.SQLSelect = ""
        Me.dgvOutbox.SQLWhere = ""
        Me.dgvOutbox.TabIndex = 0
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "Đã gửi"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.dgvInbox)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(604, 295)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        '
        'dgvInbox
        '
        Me.dgvInbox.AllowUserToAddRows = False
        Me.dgvInbox.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Linen
        Me.dgvInbox.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvInbox.AutoColumnsName = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvInbox.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvInbox.ControlAutoShow = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvInbox.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvInbox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvInbox.EnabledTop = True
        Me.dgvInbox.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
        Me.dgvInbox.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvInbox.IsHideZero = True
        Me.dgvInbox.IsMenu = True
        Me.dgvInbox.IsSearchBarEnable = True
        Me.dgvInbox.IsShow = False
        Me.dgvInbox.IsUseAdvMenu = False
        Me.dgvInbox.IsUsedID = False
        Me.dgvInbox.IsUseSearchBar = True
        Me.dgvInbox.IsUseSummaryBar = True
        Me.dgvInbox.Location = New System.Drawing.Point(0, 0)
        Me.dgvInbox.LockedEdit = False
        Me.dgvInbox.Name = "dgvInbox"
        Me.dgvInbox.ShowRowNumber = True
        Me.dgvInbox.Size = New System.Drawing.Size(604, 295)
        Me.dgvInbox.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvInbox.SQLException = ""
        Me.dgvInbox.SQLNoRow = ""
        Me.dgvInbox.SQLOrder = ""
        Me.dgvInbox.SQLResult = ""
        Me.dgvInbox.SQLSelect = ""
        Me.dgvInbox.SQLWhere = ""
        Me.dgvInbox.TabIndex = 0
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "Đã nhận"
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(0, 318)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(604, 5)
        Me.Label2.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.SuperTabControl1)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txtMsg)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(260, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(604, 461)
        Me.Panel2.TabIndex = 1
        '
        'txtMsg
        '
        Me.txtMsg.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtMsg.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMsg.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMsg.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMsg.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMsg.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMsg.Border.Class = "TextBoxBorder"
        Me.txtMsg.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMsg.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtMsg.FocusHighlightEnabled = True
        Me.txtMsg.IsASCII = False
        Me.txtMsg.Location = New System.Drawing.Point(0, 323)
        Me.txtMsg.LockedEdit = False
        Me.txtMsg.Multiline = True
        Me.txtMsg.Name = "txtMsg"
        Me.txtMsg.PreventEnterBeep = True
        Me.txtMsg.ReadOnly = True
        Me.txtMsg.Size = New System.Drawing.Size(604, 138)
        Me.txtMsg.TabIndex = 2
        '
        'SuperTabItem3
        '
        Me.SuperTabItem3.AttachedControl = Me.SuperTabControlPanel3
        Me.SuperTabItem3.GlobalItem = False
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "Chưa thực hiện"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.dgvView)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(604, 295)
        Me.SuperTabControlPanel3.TabIndex = 0
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem3
        '
        'dgvView
        '
        Me.dgvView.AllowUserToAddRows = False
        Me.dgvView.AllowUserToDeleteRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Linen
        Me.dgvView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvView.AutoColumnsName = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvView.ControlAutoShow = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvView.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgvView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvView.EnabledTop = True
        Me.dgvView.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
        Me.dgvView.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvView.IsHideZero = True
        Me.dgvView.IsMenu = True
        Me.dgvView.IsSearchBarEnable = True
        Me.dgvView.IsShow = False
        Me.dgvView.IsUseAdvMenu = False
        Me.dgvView.IsUsedID = False
        Me.dgvView.IsUseSearchBar = True
        Me.dgvView.IsUseSummaryBar = True
        Me.dgvView.Location = New System.Drawing.Point(0, 0)
        Me.dgvView.LockedEdit = False
        Me.dgvView.Name = "dgvView"
        Me.dgvView.ShowRowNumber = True
        Me.dgvView.Size = New System.Drawing.Size(604, 295)
        Me.dgvView.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvView.SQLException = ""
        Me.dgvView.SQLNoRow = ""
        Me.dgvView.SQLOrder = ""
        Me.dgvView.SQLResult = ""
        Me.dgvView.SQLSelect = ""
        Me.dgvView.SQLWhere = ""
        Me.dgvView.TabIndex = 1
        '
        'UT_frmMessageList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(869, 471)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "UT_frmMessageList"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "Lịch sử tin nhắn"
        Me.Panel1.ResumeLayout(False)
        CType(Me.tvUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.dgvOutbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.dgvInbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        CType(Me.dgvView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tvUser As DevComponents.AdvTree.AdvTree
    Friend WithEvents NodeConnector1 As DevComponents.AdvTree.NodeConnector
    Friend WithEvents ElementStyle1 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents ElementStyle2 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents ElementStyle3 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents SuperTabControl1 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem2 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgvInbox As Cyvotor.Libs.JS_GridX
    Friend WithEvents dgvOutbox As Cyvotor.Libs.JS_GridX
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtMsg As Cyvotor.Libs.JS_TextBox
    Friend WithEvents SuperTabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvView As Cyvotor.Libs.JS_GridX
    Friend WithEvents SuperTabItem3 As DevComponents.DotNetBar.SuperTabItem
End Class
