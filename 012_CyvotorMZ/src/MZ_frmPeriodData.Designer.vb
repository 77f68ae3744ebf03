<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MZ_frmPeriodData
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
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.cmbPeriodID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.cmbBranchID = New Cyvotor.Libs.JS_ComboEx()
        Me.dgvDetail = New Cyvotor.Libs.JS_GridX()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddVisible = False
        Me.JS_ActionBar1.CloseText = "Đó&ng"
        Me.JS_ActionBar1.DelVisible = False
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.Size = New System.Drawing.Size(842, 26)
        Me.JS_ActionBar1.TabIndex = 2
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        '
        'JS_Panel1
        '
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Controls.Add(Me.cmbPeriodID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.cmbBranchID)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(842, 34)
        Me.JS_Panel1.TabIndex = 0
        '
        'JS_Label1
        '
        Me.JS_Label1.Location = New System.Drawing.Point(8, 8)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(75, 20)
        Me.JS_Label1.Text = "Kỳ kế toán:"
        '
        'cmbPeriodID
        '
        Me.cmbPeriodID.Location = New System.Drawing.Point(85, 8)
        Me.cmbPeriodID.LockedEdit = True
        Me.cmbPeriodID.Name = "cmbPeriodID"
        Me.cmbPeriodID.Size = New System.Drawing.Size(121, 20)
        Me.cmbPeriodID.TabIndex = 0
        '
        'JS_Label2
        '
        Me.JS_Label2.Location = New System.Drawing.Point(230, 8)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(75, 20)
        Me.JS_Label2.Text = "Chi nhánh:"
        '
        'cmbBranchID
        '
        Me.cmbBranchID.Location = New System.Drawing.Point(307, 8)
        Me.cmbBranchID.LockedEdit = True
        Me.cmbBranchID.Name = "cmbBranchID"
        Me.cmbBranchID.Size = New System.Drawing.Size(121, 20)
        Me.cmbBranchID.TabIndex = 1
        '
        'dgvDetail
        '
        Me.dgvDetail.AllowUserToAddRows = False
        Me.dgvDetail.AllowUserToDeleteRows = False
        Me.dgvDetail.AutoColumnsName = True
        Me.dgvDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDetail.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.ShowRowNumber = True
        Me.dgvDetail.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgvDetail.TabIndex = 1
        '
        'MZ_frmPeriodData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(848, 520)
        Me.Controls.Add(Me.dgvDetail)
        Me.Controls.Add(Me.JS_Panel1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "MZ_frmPeriodData"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbPeriodID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbBranchID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents dgvDetail As Cyvotor.Libs.JS_GridX
End Class
