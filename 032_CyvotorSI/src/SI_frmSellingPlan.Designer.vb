<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SI_frmSellingPlan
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
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.lblMRowID = New System.Windows.Forms.Label
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx
        Me.cmbPeriodID = New Cyvotor.Libs.JS_ComboEx
        Me.cmbObjectID = New Cyvotor.Libs.JS_ComboEx
        Me.cmbSalesmanID = New Cyvotor.Libs.JS_ComboEx
        Me.txtObjectName = New Cyvotor.Libs.JS_TextBox
        Me.txtSalesmanName = New Cyvotor.Libs.JS_TextBox
        Me.txtMemoVN = New Cyvotor.Libs.JS_TextBox
        Me.txtMemoEG = New Cyvotor.Libs.JS_TextBox
        Me.dgvList = New Cyvotor.Libs.JS_GridX
        Me.dgvDetail = New Cyvotor.Libs.JS_GridX
        Me.JS_Panel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddText = "&Thêm"
        Me.JS_ActionBar1.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBar1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_ActionBar1.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_ActionBar1.CloseText = "Đó&ng"
        Me.JS_ActionBar1.DelText = "&Xóa"
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.Size = New System.Drawing.Size(1002, 26)
        Me.JS_ActionBar1.TabIndex = 0
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.lblMRowID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel1.Controls.Add(Me.cmbPeriodID)
        Me.JS_Panel1.Controls.Add(Me.cmbObjectID)
        Me.JS_Panel1.Controls.Add(Me.cmbSalesmanID)
        Me.JS_Panel1.Controls.Add(Me.txtObjectName)
        Me.JS_Panel1.Controls.Add(Me.txtSalesmanName)
        Me.JS_Panel1.Controls.Add(Me.txtMemoVN)
        Me.JS_Panel1.Controls.Add(Me.txtMemoEG)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(1002, 100)
        Me.JS_Panel1.TabIndex = 1
        '
        'lblMRowID
        '
        Me.lblMRowID.Name = "lblMRowID"
        Me.lblMRowID.Visible = False
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.Location = New System.Drawing.Point(12, 8)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(102, 20)
        Me.JS_Label1.Text = "Chi nhánh:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.Location = New System.Drawing.Point(12, 30)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(102, 20)
        Me.JS_Label2.Text = "Kỳ kế hoạch:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.Location = New System.Drawing.Point(12, 52)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(102, 20)
        Me.JS_Label3.Text = "Khách hàng:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.Location = New System.Drawing.Point(12, 74)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(102, 20)
        Me.JS_Label4.Text = "Nhân viên:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.Location = New System.Drawing.Point(460, 8)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(102, 20)
        Me.JS_Label5.Text = "Diễn giải:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.Location = New System.Drawing.Point(460, 30)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(102, 20)
        Me.JS_Label6.Text = "Diễn giải (EN):"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbBranchID
        '
        Me.cmbBranchID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbBranchID.ColumnHeadersVisible = True
        Me.cmbBranchID.ColumnShow = CType(2, Byte)
        Me.cmbBranchID.Location = New System.Drawing.Point(118, 8)
        Me.cmbBranchID.LockedEdit = True
        Me.cmbBranchID.Name = "cmbBranchID"
        Me.cmbBranchID.Size = New System.Drawing.Size(100, 20)
        Me.cmbBranchID.TabIndex = 1
        '
        'cmbPeriodID
        '
        Me.cmbPeriodID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbPeriodID.ColumnHeadersVisible = True
        Me.cmbPeriodID.ColumnShow = CType(2, Byte)
        Me.cmbPeriodID.Location = New System.Drawing.Point(118, 30)
        Me.cmbPeriodID.LockedEdit = True
        Me.cmbPeriodID.Name = "cmbPeriodID"
        Me.cmbPeriodID.Size = New System.Drawing.Size(100, 20)
        Me.cmbPeriodID.TabIndex = 2
        '
        'cmbObjectID
        '
        Me.cmbObjectID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbObjectID.ColumnHeadersVisible = True
        Me.cmbObjectID.ColumnShow = CType(2, Byte)
        Me.cmbObjectID.Location = New System.Drawing.Point(118, 52)
        Me.cmbObjectID.LockedEdit = True
        Me.cmbObjectID.Name = "cmbObjectID"
        Me.cmbObjectID.Size = New System.Drawing.Size(100, 20)
        Me.cmbObjectID.TabIndex = 3
        '
        'cmbSalesmanID
        '
        Me.cmbSalesmanID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbSalesmanID.ColumnHeadersVisible = True
        Me.cmbSalesmanID.ColumnShow = CType(2, Byte)
        Me.cmbSalesmanID.Location = New System.Drawing.Point(118, 74)
        Me.cmbSalesmanID.LockedEdit = True
        Me.cmbSalesmanID.Name = "cmbSalesmanID"
        Me.cmbSalesmanID.Size = New System.Drawing.Size(100, 20)
        Me.cmbSalesmanID.TabIndex = 4
        '
        'txtObjectName
        '
        Me.txtObjectName.Location = New System.Drawing.Point(222, 52)
        Me.txtObjectName.LockedEdit = False
        Me.txtObjectName.ReadOnly = True
        Me.txtObjectName.TabStop = False
        Me.txtObjectName.Name = "txtObjectName"
        Me.txtObjectName.Size = New System.Drawing.Size(230, 20)
        Me.txtObjectName.TabIndex = 5
        '
        'txtSalesmanName
        '
        Me.txtSalesmanName.Location = New System.Drawing.Point(222, 74)
        Me.txtSalesmanName.LockedEdit = False
        Me.txtSalesmanName.ReadOnly = True
        Me.txtSalesmanName.TabStop = False
        Me.txtSalesmanName.Name = "txtSalesmanName"
        Me.txtSalesmanName.Size = New System.Drawing.Size(230, 20)
        Me.txtSalesmanName.TabIndex = 6
        '
        'txtMemoVN
        '
        Me.txtMemoVN.Location = New System.Drawing.Point(566, 8)
        Me.txtMemoVN.LockedEdit = True
        Me.txtMemoVN.Name = "txtMemoVN"
        Me.txtMemoVN.Size = New System.Drawing.Size(400, 20)
        Me.txtMemoVN.TabIndex = 7
        '
        'txtMemoEG
        '
        Me.txtMemoEG.Location = New System.Drawing.Point(566, 30)
        Me.txtMemoEG.LockedEdit = True
        Me.txtMemoEG.Name = "txtMemoEG"
        Me.txtMemoEG.Size = New System.Drawing.Size(400, 20)
        Me.txtMemoEG.TabIndex = 8
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.IsUseSearchBar = True
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.TabIndex = 3
        '
        'dgvDetail
        '
        Me.dgvDetail.AllowUserToAddRows = False
        Me.dgvDetail.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dgvDetail.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvDetail.IsUseSummaryBar = True
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.ShowRowNumber = True
        Me.dgvDetail.Size = New System.Drawing.Size(1002, 260)
        Me.dgvDetail.TabIndex = 2
        '
        'SI_frmSellingPlan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 620)
        Me.Controls.Add(Me.dgvList)
        Me.Controls.Add(Me.dgvDetail)
        Me.Controls.Add(Me.JS_Panel1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "SI_frmSellingPlan"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Kế hoạch bán hàng"
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents lblMRowID As System.Windows.Forms.Label
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label6 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbBranchID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents cmbPeriodID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents cmbObjectID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents cmbSalesmanID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents txtObjectName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtSalesmanName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtMemoVN As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtMemoEG As Cyvotor.Libs.JS_TextBox
    Friend WithEvents dgvList As Cyvotor.Libs.JS_GridX
    Friend WithEvents dgvDetail As Cyvotor.Libs.JS_GridX
End Class
