<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SI_frmSellingOrderCB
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
        Me.pnlMaster = New Cyvotor.Libs.JS_Panel
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.cldDocumentDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label
        Me.nudBaseAmt = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label
        Me.txtMemoVN = New Cyvotor.Libs.JS_TextBox
        Me.dgvList = New Cyvotor.Libs.JS_GridX
        Me.pnlMaster.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddVisible = False
        Me.JS_ActionBar1.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBar1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_ActionBar1.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_ActionBar1.CloseText = "Đó&ng"
        Me.JS_ActionBar1.DelVisible = False
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_ActionBar1.EditVisible = False
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveText = "&Thu"
        Me.JS_ActionBar1.Size = New System.Drawing.Size(594, 26)
        Me.JS_ActionBar1.TabIndex = 2
        Me.JS_ActionBar1.UndoVisible = False
        '
        'pnlMaster
        '
        Me.pnlMaster.Controls.Add(Me.JS_Label1)
        Me.pnlMaster.Controls.Add(Me.cldDocumentDate)
        Me.pnlMaster.Controls.Add(Me.JS_Label2)
        Me.pnlMaster.Controls.Add(Me.nudBaseAmt)
        Me.pnlMaster.Controls.Add(Me.JS_Label3)
        Me.pnlMaster.Controls.Add(Me.txtMemoVN)
        Me.pnlMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMaster.Name = "pnlMaster"
        Me.pnlMaster.Size = New System.Drawing.Size(594, 62)
        Me.pnlMaster.TabIndex = 0
        '
        'JS_Label1
        '
        Me.JS_Label1.Location = New System.Drawing.Point(6, 8)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label1.Text = "Ngày thu"
        '
        'cldDocumentDate
        '
        Me.cldDocumentDate.Format = "Short"
        Me.cldDocumentDate.Location = New System.Drawing.Point(90, 8)
        Me.cldDocumentDate.Mask = "00/00/0000"
        Me.cldDocumentDate.Name = "cldDocumentDate"
        Me.cldDocumentDate.Size = New System.Drawing.Size(80, 20)
        Me.cldDocumentDate.TabIndex = 1
        '
        'JS_Label2
        '
        Me.JS_Label2.Location = New System.Drawing.Point(190, 8)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label2.Text = "Số tiền cọc"
        '
        'nudBaseAmt
        '
        Me.nudBaseAmt.Location = New System.Drawing.Point(274, 8)
        Me.nudBaseAmt.Maximum = New Decimal(New Integer() {-1486618625, 232830643, 0, 0})
        Me.nudBaseAmt.Name = "nudBaseAmt"
        Me.nudBaseAmt.Size = New System.Drawing.Size(130, 20)
        Me.nudBaseAmt.TabIndex = 2
        '
        'JS_Label3
        '
        Me.JS_Label3.Location = New System.Drawing.Point(6, 34)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(80, 20)
        Me.JS_Label3.Text = "Diễn giải"
        '
        'txtMemoVN
        '
        Me.txtMemoVN.Location = New System.Drawing.Point(90, 34)
        Me.txtMemoVN.Name = "txtMemoVN"
        Me.txtMemoVN.Size = New System.Drawing.Size(496, 20)
        Me.txtMemoVN.TabIndex = 3
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ReadOnly = True
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.TabIndex = 1
        '
        'SI_frmSellingOrderCB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 360)
        Me.Controls.Add(Me.dgvList)
        Me.Controls.Add(Me.pnlMaster)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "SI_frmSellingOrderCB"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Thu tiền cọc (ứng trước)"
        Me.pnlMaster.ResumeLayout(False)
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents pnlMaster As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldDocumentDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudBaseAmt As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtMemoVN As Cyvotor.Libs.JS_TextBox
    Friend WithEvents dgvList As Cyvotor.Libs.JS_GridX
End Class
