<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PM_frmProductionMachine
    Inherits Cyvotor.Libs.JS_Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.dgvList = New Cyvotor.Libs.JS_GridX()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.JS_Panel1 = New System.Windows.Forms.Panel()
        Me.dgvDetail = New Cyvotor.Libs.JS_GridX()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.lblMRowID = New DevComponents.DotNetBar.LabelItem()
        Me.lblStampID = New DevComponents.DotNetBar.LabelItem()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.txtDocumentID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.cldDocumentDate = New Cyvotor.Libs.JS_Date()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.cmbObjectID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.cmbStageID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.cmbFactoryID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.cmbMachineID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label()
        Me.txtMemoVN = New Cyvotor.Libs.JS_TextBox()
        Me.btnPM = New Cyvotor.Libs.JS_Button()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBar1.Size = New System.Drawing.Size(1000, 26)
        '
        'SuperTabControl1
        '
        Me.SuperTabControl1.Controls.AddRange(New System.Windows.Forms.Control() {Me.SuperTabControlPanel1, Me.SuperTabControlPanel2})
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2, Me.lblMRowID, Me.lblStampID})
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.dgvList})
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        '
        'dgvList
        '
        Me.dgvList.Name = "dgvList"
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.dgvDetail, Me.JS_Panel1})
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        '
        'JS_Panel1
        '
        Me.JS_Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnPM, Me.txtDocumentID, Me.JS_Label1, Me.cldDocumentDate, Me.JS_Label2, Me.cmbBranchID, Me.JS_Label3, Me.cmbObjectID, Me.JS_Label4, Me.cmbStageID, Me.JS_Label5, Me.cmbFactoryID, Me.JS_Label6, Me.cmbMachineID, Me.JS_Label7, Me.txtMemoVN, Me.JS_Label8})
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Size = New System.Drawing.Size(1000, 90)
        '
        'JS_Label1
        '
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Location = New System.Drawing.Point(5, 7)
        Me.JS_Label1.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label1.Text = "Số chứng từ:"
        '
        'txtDocumentID
        '
        Me.txtDocumentID.Name = "txtDocumentID"
        Me.txtDocumentID.Location = New System.Drawing.Point(100, 7)
        Me.txtDocumentID.Size = New System.Drawing.Size(150, 20)
        '
        'JS_Label2
        '
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Location = New System.Drawing.Point(270, 7)
        Me.JS_Label2.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label2.Text = "Ngày lập:"
        '
        'cldDocumentDate
        '
        Me.cldDocumentDate.Name = "cldDocumentDate"
        Me.cldDocumentDate.Location = New System.Drawing.Point(365, 7)
        Me.cldDocumentDate.Size = New System.Drawing.Size(110, 20)
        '
        'JS_Label3
        '
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Location = New System.Drawing.Point(495, 7)
        Me.JS_Label3.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label3.Text = "Chi nhánh:"
        '
        'cmbBranchID
        '
        Me.cmbBranchID.Name = "cmbBranchID"
        Me.cmbBranchID.Location = New System.Drawing.Point(590, 7)
        Me.cmbBranchID.Size = New System.Drawing.Size(130, 20)
        '
        'JS_Label4
        '
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Location = New System.Drawing.Point(5, 35)
        Me.JS_Label4.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label4.Text = "Đối tượng:"
        '
        'cmbObjectID
        '
        Me.cmbObjectID.Name = "cmbObjectID"
        Me.cmbObjectID.Location = New System.Drawing.Point(100, 35)
        Me.cmbObjectID.Size = New System.Drawing.Size(150, 20)
        '
        'JS_Label5
        '
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Location = New System.Drawing.Point(270, 35)
        Me.JS_Label5.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label5.Text = "Công đoạn:"
        '
        'cmbStageID
        '
        Me.cmbStageID.Name = "cmbStageID"
        Me.cmbStageID.Location = New System.Drawing.Point(365, 35)
        Me.cmbStageID.Size = New System.Drawing.Size(110, 20)
        '
        'JS_Label6
        '
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Location = New System.Drawing.Point(495, 35)
        Me.JS_Label6.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label6.Text = "Phân xưởng:"
        '
        'cmbFactoryID
        '
        Me.cmbFactoryID.Name = "cmbFactoryID"
        Me.cmbFactoryID.Location = New System.Drawing.Point(590, 35)
        Me.cmbFactoryID.Size = New System.Drawing.Size(130, 20)
        '
        'JS_Label7
        '
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Location = New System.Drawing.Point(720, 35)
        Me.JS_Label7.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label7.Text = "Máy:"
        '
        'cmbMachineID
        '
        Me.cmbMachineID.Name = "cmbMachineID"
        Me.cmbMachineID.Location = New System.Drawing.Point(815, 35)
        Me.cmbMachineID.Size = New System.Drawing.Size(200, 20)
        '
        'JS_Label8
        '
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Location = New System.Drawing.Point(5, 63)
        Me.JS_Label8.Size = New System.Drawing.Size(90, 20)
        Me.JS_Label8.Text = "Diễn giải:"
        '
        'txtMemoVN
        '
        Me.txtMemoVN.Name = "txtMemoVN"
        Me.txtMemoVN.Location = New System.Drawing.Point(100, 63)
        Me.txtMemoVN.Size = New System.Drawing.Size(600, 20)
        '
        'btnPM
        '
        Me.btnPM.Name = "btnPM"
        Me.btnPM.Location = New System.Drawing.Point(720, 61)
        Me.btnPM.Size = New System.Drawing.Size(200, 24)
        Me.btnPM.Text = "Chọn Lệnh sản xuất"
        '
        'dgvDetail
        '
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Text = "1.Danh sách"
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Text = "2.Lịch chạy máy"
        '
        'lblMRowID
        '
        Me.lblMRowID.Name = "lblMRowID"
        Me.lblMRowID.Visible = False
        '
        'lblStampID
        '
        Me.lblStampID.Name = "lblStampID"
        Me.lblStampID.Visible = False
        '
        'PM_frmProductionMachine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 650)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.SuperTabControl1, Me.JS_ActionBar1})
        Me.KeyPreview = True
        Me.Name = "PM_frmProductionMachine"
        Me.Text = "Production Machine"
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel1.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        Me.JS_Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents SuperTabControl1 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvList As Cyvotor.Libs.JS_GridX
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents JS_Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dgvDetail As Cyvotor.Libs.JS_GridX
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem2 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents lblMRowID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lblStampID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDocumentID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldDocumentDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbBranchID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbObjectID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbStageID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label6 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbFactoryID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbMachineID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label8 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtMemoVN As Cyvotor.Libs.JS_TextBox
    Friend WithEvents btnPM As Cyvotor.Libs.JS_Button
End Class
