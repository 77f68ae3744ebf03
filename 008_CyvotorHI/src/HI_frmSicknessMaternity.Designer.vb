<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HI_frmSicknessMaternity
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
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.SuperTabControl2 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvDetail = New Cyvotor.Libs.JS_Grid()
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem()
        Me.btnEmp = New DevComponents.DotNetBar.ButtonItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.cldDocumentDate = New Cyvotor.Libs.JS_Date()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.cmbPeriodID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.txtDocumentID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.txtMemo = New Cyvotor.Libs.JS_TextBox()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvList = New Cyvotor.Libs.JS_GridX()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.lblRowID = New DevComponents.DotNetBar.LabelItem()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.SuperTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl2.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddText = "&Thêm"
        Me.JS_ActionBar1.CloseText = "Đó&ng"
        Me.JS_ActionBar1.DelText = "&Xóa"
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.Size = New System.Drawing.Size(942, 26)
        Me.JS_ActionBar1.TabIndex = 2
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        '
        'SuperTabControl1
        '
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel2)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel1)
        Me.SuperTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.SelectedTabIndex = 0
        Me.SuperTabControl1.TabIndex = 0
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2, Me.lblRowID})
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.SuperTabControl2)
        Me.SuperTabControlPanel2.Controls.Add(Me.Panel1)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        '
        'SuperTabControl2
        '
        Me.SuperTabControl2.Controls.Add(Me.SuperTabControlPanel3)
        Me.SuperTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControl2.Name = "SuperTabControl2"
        Me.SuperTabControl2.SelectedTabIndex = 0
        Me.SuperTabControl2.TabIndex = 1
        Me.SuperTabControl2.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem3, Me.btnEmp})
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.dgvDetail)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem3
        '
        'dgvDetail
        '
        Me.dgvDetail.AllowUserToAddRows = False
        Me.dgvDetail.AllowUserToDeleteRows = False
        Me.dgvDetail.AutoColumnsName = True
        Me.dgvDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDetail.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvDetail.IsHideZero = False
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.ShowRowNumber = True
        Me.dgvDetail.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvDetail.TabIndex = 0
        '
        'SuperTabItem3
        '
        Me.SuperTabItem3.AttachedControl = Me.SuperTabControlPanel3
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "Chi tiết"
        '
        'btnEmp
        '
        Me.btnEmp.Name = "btnEmp"
        Me.btnEmp.Text = "Nhân viên"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.JS_Panel1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel1.Size = New System.Drawing.Size(942, 102)
        Me.Panel1.TabIndex = 0
        '
        'JS_Panel1
        '
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.cldDocumentDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.cmbPeriodID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.txtDocumentID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.txtMemo)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(426, 92)
        Me.JS_Panel1.TabIndex = 0
        '
        'JS_Label2
        '
        Me.JS_Label2.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(75, 20)
        Me.JS_Label2.Text = "Ngày chứng từ"
        '
        'cldDocumentDate
        '
        Me.cldDocumentDate.Format = "dd/MM/yyyy"
        Me.cldDocumentDate.Location = New System.Drawing.Point(90, 10)
        Me.cldDocumentDate.LockedEdit = True
        Me.cldDocumentDate.Name = "cldDocumentDate"
        Me.cldDocumentDate.Size = New System.Drawing.Size(121, 20)
        Me.cldDocumentDate.TabIndex = 0
        '
        'JS_Label6
        '
        Me.JS_Label6.Location = New System.Drawing.Point(217, 10)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(74, 20)
        Me.JS_Label6.Text = "Kỳ"
        '
        'cmbPeriodID
        '
        Me.cmbPeriodID.Location = New System.Drawing.Point(293, 10)
        Me.cmbPeriodID.LockedEdit = True
        Me.cmbPeriodID.Name = "cmbPeriodID"
        Me.cmbPeriodID.Size = New System.Drawing.Size(121, 20)
        Me.cmbPeriodID.TabIndex = 1
        '
        'JS_Label1
        '
        Me.JS_Label1.Location = New System.Drawing.Point(12, 32)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(75, 20)
        Me.JS_Label1.Text = "Chi nhánh"
        '
        'cmbBranchID
        '
        Me.cmbBranchID.Location = New System.Drawing.Point(90, 32)
        Me.cmbBranchID.LockedEdit = True
        Me.cmbBranchID.Name = "cmbBranchID"
        Me.cmbBranchID.Size = New System.Drawing.Size(121, 20)
        Me.cmbBranchID.TabIndex = 2
        '
        'JS_Label4
        '
        Me.JS_Label4.Location = New System.Drawing.Point(217, 32)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(74, 20)
        Me.JS_Label4.Text = "Số chứng từ"
        '
        'txtDocumentID
        '
        Me.txtDocumentID.Location = New System.Drawing.Point(293, 32)
        Me.txtDocumentID.LockedEdit = True
        Me.txtDocumentID.Name = "txtDocumentID"
        Me.txtDocumentID.Size = New System.Drawing.Size(121, 20)
        Me.txtDocumentID.TabIndex = 3
        '
        'JS_Label3
        '
        Me.JS_Label3.Location = New System.Drawing.Point(12, 54)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(75, 20)
        Me.JS_Label3.Text = "Diễn giải"
        '
        'txtMemo
        '
        Me.txtMemo.Location = New System.Drawing.Point(90, 54)
        Me.txtMemo.LockedEdit = True
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(324, 20)
        Me.txtMemo.TabIndex = 4
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "Chi tiết"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.dgvList)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Me.dgvList.AutoColumnsName = True
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvList.IsUseSearchBar = True
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.TabIndex = 0
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "Danh sách"
        '
        'lblRowID
        '
        Me.lblRowID.Name = "lblRowID"
        Me.lblRowID.Stretch = True
        '
        'HI_frmSicknessMaternity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(948, 605)
        Me.Controls.Add(Me.SuperTabControl1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "HI_frmSicknessMaternity"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Sickness Maternity"
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.SuperTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl2.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents SuperTabControl1 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem2 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControl2 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem3 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents btnEmp As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents lblRowID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents dgvList As Cyvotor.Libs.JS_GridX
    Friend WithEvents dgvDetail As Cyvotor.Libs.JS_Grid
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label6 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldDocumentDate As Cyvotor.Libs.JS_Date
    Friend WithEvents cmbPeriodID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents cmbBranchID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents txtDocumentID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtMemo As Cyvotor.Libs.JS_TextBox
End Class
