<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OM_frmEntry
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvDetail = New Cyvotor.Libs.JS_GridX
        Me.Label2 = New System.Windows.Forms.Label
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.txtDocumentID = New Cyvotor.Libs.JS_TextBox
        Me.btnID = New Cyvotor.Libs.JS_Button
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label
        Me.cldDocumentDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label
        Me.cmbObjectID = New Cyvotor.Libs.JS_ComboEx
        Me.txtObjectName = New Cyvotor.Libs.JS_TextBox
        Me.btnSelect = New Cyvotor.Libs.JS_Button
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label
        Me.txtMemoVN = New Cyvotor.Libs.JS_TextBox
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvList = New Cyvotor.Libs.JS_GridX
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem
        Me.lblMRowID = New DevComponents.DotNetBar.LabelItem
        Me.lblStampID = New DevComponents.DotNetBar.LabelItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SuperTabControl1
        '
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel2)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel1)
        Me.SuperTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.ReorderTabsEnabled = True
        Me.SuperTabControl1.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl1.SelectedTabIndex = 1
        Me.SuperTabControl1.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl1.TabIndex = 1
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2, Me.lblMRowID, Me.lblStampID})
        Me.SuperTabControl1.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.dgvDetail)
        Me.SuperTabControlPanel2.Controls.Add(Me.Label2)
        Me.SuperTabControlPanel2.Controls.Add(Me.JS_Panel1)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.TabIndex = 2
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        '
        'dgvDetail
        '
        Me.dgvDetail.AllowUserToAddRows = False
        Me.dgvDetail.AllowUserToDeleteRows = False
        Me.dgvDetail.AutoColumnsName = True
        Me.dgvDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDetail.EnabledTop = True
        Me.dgvDetail.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.None
        Me.dgvDetail.IsFindAuto = True
        Me.dgvDetail.IsMenu = True
        Me.dgvDetail.IsSearchBarEnable = True
        Me.dgvDetail.IsUseSearchBar = True
        Me.dgvDetail.IsUseSummaryBar = True
        Me.dgvDetail.LockedEdit = True
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.RowHeadersWidth = 30
        Me.dgvDetail.ShowRowNumber = True
        Me.dgvDetail.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvDetail.SQLException = ""
        Me.dgvDetail.SQLNoRow = ""
        Me.dgvDetail.SQLOrder = ""
        Me.dgvDetail.SQLResult = ""
        Me.dgvDetail.SQLSelect = ""
        Me.dgvDetail.SQLWhere = ""
        Me.dgvDetail.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1002, 5)
        Me.Label2.TabIndex = 4
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Controls.Add(Me.txtDocumentID)
        Me.JS_Panel1.Controls.Add(Me.btnID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.cldDocumentDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.cmbObjectID)
        Me.JS_Panel1.Controls.Add(Me.txtObjectName)
        Me.JS_Panel1.Controls.Add(Me.btnSelect)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.txtMemoVN)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.TabIndex = 5
        Me.JS_Panel1.Value = CType(0, Byte)
        Me.JS_Panel1.Size = New System.Drawing.Size(1002, 100)
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label1.TabIndex = 6
        Me.JS_Label1.Text = "Số chứng từ:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDocumentID
        '
        Me.txtDocumentID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDocumentID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDocumentID.Border.Class = "TextBoxBorder"
        Me.txtDocumentID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDocumentID.FocusHighlightEnabled = True
        Me.txtDocumentID.IsASCII = True
        Me.txtDocumentID.Location = New System.Drawing.Point(115, 10)
        Me.txtDocumentID.LockedEdit = True
        Me.txtDocumentID.MaxLength = 15
        Me.txtDocumentID.Name = "txtDocumentID"
        Me.txtDocumentID.Size = New System.Drawing.Size(100, 20)
        Me.txtDocumentID.TabIndex = 7
        '
        'btnID
        '
        Me.btnID.Location = New System.Drawing.Point(217, 12)
        Me.btnID.LockedEdit = False
        Me.btnID.Name = "btnID"
        Me.btnID.Size = New System.Drawing.Size(16, 16)
        Me.btnID.TabIndex = 8
        Me.btnID.TabStop = False
        Me.btnID.Text = "..."
        Me.btnID.Tooltip = "Tạo số chứng từ mới hoặc đổi số chứng từ"
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.Location = New System.Drawing.Point(243, 10)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label2.TabIndex = 9
        Me.JS_Label2.Text = "Ngày lập:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cldDocumentDate
        '
        Me.cldDocumentDate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cldDocumentDate.BackgroundStyle.BorderColor = System.Drawing.Color.SteelBlue
        Me.cldDocumentDate.BackgroundStyle.Class = "TextBoxBorder"
        Me.cldDocumentDate.FocusHighlightEnabled = True
        Me.cldDocumentDate.Format = "Short"
        Me.cldDocumentDate.Location = New System.Drawing.Point(315, 10)
        Me.cldDocumentDate.LockedEdit = True
        Me.cldDocumentDate.Mask = "00/00/0000"
        Me.cldDocumentDate.Name = "cldDocumentDate"
        Me.cldDocumentDate.Size = New System.Drawing.Size(80, 20)
        Me.cldDocumentDate.TabIndex = 10
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.Location = New System.Drawing.Point(420, 10)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(69, 20)
        Me.JS_Label5.TabIndex = 11
        Me.JS_Label5.Text = "Chi nhánh:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbBranchID
        '
        Me.cmbBranchID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbBranchID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbBranchID.Border.Class = "TextBoxBorder"
        Me.cmbBranchID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbBranchID.ColumnShow = CType(2, Byte)
        Me.cmbBranchID.FocusHighlightEnabled = True
        Me.cmbBranchID.IsASCII = True
        Me.cmbBranchID.Location = New System.Drawing.Point(492, 10)
        Me.cmbBranchID.LockedEdit = True
        Me.cmbBranchID.Name = "cmbBranchID"
        Me.cmbBranchID.SelectedIndex = -1
        Me.cmbBranchID.Size = New System.Drawing.Size(120, 20)
        Me.cmbBranchID.TabIndex = 12
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label3.TabIndex = 13
        Me.JS_Label3.Text = "Đối tượng:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbObjectID
        '
        Me.cmbObjectID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbObjectID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbObjectID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbObjectID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.cmbObjectID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.cmbObjectID.Border.Class = "TextBoxBorder"
        Me.cmbObjectID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbObjectID.ColumnShow = CType(2, Byte)
        Me.cmbObjectID.FocusHighlightEnabled = True
        Me.cmbObjectID.IsASCII = True
        Me.cmbObjectID.Location = New System.Drawing.Point(115, 32)
        Me.cmbObjectID.LockedEdit = True
        Me.cmbObjectID.Name = "cmbObjectID"
        Me.cmbObjectID.SelectedIndex = -1
        Me.cmbObjectID.Size = New System.Drawing.Size(120, 20)
        Me.cmbObjectID.TabIndex = 14
        '
        'txtObjectName
        '
        Me.txtObjectName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObjectName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtObjectName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtObjectName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtObjectName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtObjectName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtObjectName.Border.Class = "TextBoxBorder"
        Me.txtObjectName.Enabled = False
        Me.txtObjectName.FocusHighlightEnabled = True
        Me.txtObjectName.IsASCII = False
        Me.txtObjectName.Location = New System.Drawing.Point(243, 32)
        Me.txtObjectName.LockedEdit = False
        Me.txtObjectName.Name = "txtObjectName"
        Me.txtObjectName.Size = New System.Drawing.Size(452, 20)
        Me.txtObjectName.TabIndex = 15
        '
        'btnSelect
        '
        Me.btnSelect.Location = New System.Drawing.Point(492, 54)
        Me.btnSelect.LockedEdit = False
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(203, 20)
        Me.btnSelect.TabIndex = 19
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.Location = New System.Drawing.Point(12, 76)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(100, 20)
        Me.JS_Label6.TabIndex = 20
        Me.JS_Label6.Text = "Diễn giải:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMemoVN
        '
        Me.txtMemoVN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMemoVN.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtMemoVN.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtMemoVN.Border.Class = "TextBoxBorder"
        Me.txtMemoVN.FocusHighlightEnabled = True
        Me.txtMemoVN.IsASCII = False
        Me.txtMemoVN.Location = New System.Drawing.Point(115, 76)
        Me.txtMemoVN.LockedEdit = True
        Me.txtMemoVN.MaxLength = 250
        Me.txtMemoVN.Name = "txtMemoVN"
        Me.txtMemoVN.Size = New System.Drawing.Size(580, 20)
        Me.txtMemoVN.TabIndex = 21
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "2.Chứng từ"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.dgvList)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.TabIndex = 22
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Me.dgvList.AutoColumnsName = True
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.EnabledTop = True
        Me.dgvList.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.None
        Me.dgvList.IsFindAuto = True
        Me.dgvList.IsMenu = True
        Me.dgvList.IsSearchBarEnable = True
        Me.dgvList.IsUseSearchBar = True
        Me.dgvList.IsUseSummaryBar = False
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.RowHeadersWidth = 30
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvList.SQLException = ""
        Me.dgvList.SQLNoRow = ""
        Me.dgvList.SQLOrder = ""
        Me.dgvList.SQLResult = ""
        Me.dgvList.SQLSelect = ""
        Me.dgvList.SQLWhere = ""
        Me.dgvList.TabIndex = 23
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "1.Danh sách"
        '
        'lblMRowID
        '
        Me.lblMRowID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblMRowID.Name = "lblMRowID"
        Me.lblMRowID.Stretch = True
        Me.lblMRowID.Width = 10
        '
        'lblStampID
        '
        Me.lblStampID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblStampID.Name = "lblStampID"
        Me.lblStampID.Stretch = True
        Me.lblStampID.Width = 10
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1002, 5)
        Me.Label1.TabIndex = 24
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddText = "&Thêm"
        Me.JS_ActionBar1.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBar1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_ActionBar1.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_ActionBar1.CloseText = "Đó&ng"
        Me.JS_ActionBar1.DelText = "&Xóa"
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.Size = New System.Drawing.Size(1002, 26)
        Me.JS_ActionBar1.TabIndex = 25
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        '
        'OM_frmEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.SuperTabControl1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "OM_frmEntry"
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SuperTabControl1 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvDetail As Cyvotor.Libs.JS_GridX
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDocumentID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents btnID As Cyvotor.Libs.JS_Button
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldDocumentDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbBranchID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbObjectID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents txtObjectName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents btnSelect As Cyvotor.Libs.JS_Button
    Friend WithEvents JS_Label6 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtMemoVN As Cyvotor.Libs.JS_TextBox
    Friend WithEvents SuperTabItem2 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvList As Cyvotor.Libs.JS_GridX
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents lblMRowID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lblStampID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
End Class
