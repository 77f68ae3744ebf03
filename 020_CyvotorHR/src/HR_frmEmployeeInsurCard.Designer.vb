<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HR_frmEmployeeInsurCard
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.txtEmployeeName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.txtInsurHealthNo = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.cmbHIHospitalID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.cldDate1 = New Cyvotor.Libs.JS_Date()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.cldDate2 = New Cyvotor.Libs.JS_Date()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.txtRemarks = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddVisible = False
        Me.JS_ActionBar1.BarVisible = False
        Me.JS_ActionBar1.DelVisible = False
        Me.JS_ActionBar1.EditVisible = False
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.CloseText = "Đó&ng"
        Me.JS_ActionBar1.CloseVisible = True
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 166)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Size = New System.Drawing.Size(381, 26)
        Me.JS_ActionBar1.TabIndex = 1
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Controls.Add(Me.txtEmployeeName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtInsurHealthNo)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.cmbHIHospitalID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.cldDate1)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.cldDate2)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.txtRemarks)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(3, 3)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(381, 156)
        Me.JS_Panel1.TabIndex = 0
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.Location = New System.Drawing.Point(12, 10)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(110, 20)
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Nhân viên:"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEmployeeName
        '
        Me.txtEmployeeName.Location = New System.Drawing.Point(125, 10)
        Me.txtEmployeeName.Name = "txtEmployeeName"
        Me.txtEmployeeName.Size = New System.Drawing.Size(245, 20)
        Me.txtEmployeeName.TabIndex = 1
        Me.txtEmployeeName.Enabled = False
        Me.txtEmployeeName.LockedEdit = False
        '
        'JS_Label2
        '
        Me.JS_Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label2.ForeColor = System.Drawing.Color.White
        Me.JS_Label2.Location = New System.Drawing.Point(12, 33)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(110, 20)
        Me.JS_Label2.TabIndex = 2
        Me.JS_Label2.Text = "Số thẻ BHYT:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtInsurHealthNo
        '
        Me.txtInsurHealthNo.Location = New System.Drawing.Point(125, 33)
        Me.txtInsurHealthNo.Name = "txtInsurHealthNo"
        Me.txtInsurHealthNo.Size = New System.Drawing.Size(245, 20)
        Me.txtInsurHealthNo.TabIndex = 3
        Me.txtInsurHealthNo.LockedEdit = True
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.Location = New System.Drawing.Point(12, 56)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(110, 20)
        Me.JS_Label3.TabIndex = 4
        Me.JS_Label3.Text = "Nơi KCB:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbHIHospitalID
        '
        Me.cmbHIHospitalID.Location = New System.Drawing.Point(125, 56)
        Me.cmbHIHospitalID.Name = "cmbHIHospitalID"
        Me.cmbHIHospitalID.Size = New System.Drawing.Size(130, 20)
        Me.cmbHIHospitalID.TabIndex = 5
        Me.cmbHIHospitalID.LockedEdit = True
        Me.cmbHIHospitalID.ColumnShow = CType(2, Byte)
        Me.cmbHIHospitalID.SelectedIndex = -1
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.Location = New System.Drawing.Point(12, 79)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(110, 20)
        Me.JS_Label4.TabIndex = 6
        Me.JS_Label4.Text = "Từ ngày:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cldDate1
        '
        Me.cldDate1.Location = New System.Drawing.Point(125, 79)
        Me.cldDate1.Name = "cldDate1"
        Me.cldDate1.Size = New System.Drawing.Size(90, 20)
        Me.cldDate1.TabIndex = 7
        Me.cldDate1.LockedEdit = True
        Me.cldDate1.Format = "Short"
        Me.cldDate1.Mask = "00/00/0000"
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.Location = New System.Drawing.Point(12, 102)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(110, 20)
        Me.JS_Label5.TabIndex = 8
        Me.JS_Label5.Text = "Đến ngày:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cldDate2
        '
        Me.cldDate2.Location = New System.Drawing.Point(125, 102)
        Me.cldDate2.Name = "cldDate2"
        Me.cldDate2.Size = New System.Drawing.Size(90, 20)
        Me.cldDate2.TabIndex = 9
        Me.cldDate2.LockedEdit = True
        Me.cldDate2.Format = "Short"
        Me.cldDate2.Mask = "00/00/0000"
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.Location = New System.Drawing.Point(12, 125)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(110, 20)
        Me.JS_Label6.TabIndex = 10
        Me.JS_Label6.Text = "Ghi chú:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(125, 125)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(245, 20)
        Me.txtRemarks.TabIndex = 11
        Me.txtRemarks.LockedEdit = True
        '
        'HR_frmEmployeeInsurCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(387, 195)
        Me.Controls.Add(Me.JS_Panel1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HR_frmEmployeeInsurCard"
        Me.Text = "Thẻ BHYT"
        Me.JS_Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_ActionBar1 As Libs.JS_ActionBar
    Friend WithEvents JS_Panel1 As Libs.JS_Panel
    Friend WithEvents JS_Label1 As Libs.JS_Label
    Friend WithEvents txtEmployeeName As Libs.JS_TextBox
    Friend WithEvents JS_Label2 As Libs.JS_Label
    Friend WithEvents txtInsurHealthNo As Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Libs.JS_Label
    Friend WithEvents cmbHIHospitalID As Libs.JS_ComboEx
    Friend WithEvents JS_Label4 As Libs.JS_Label
    Friend WithEvents cldDate1 As Libs.JS_Date
    Friend WithEvents JS_Label5 As Libs.JS_Label
    Friend WithEvents cldDate2 As Libs.JS_Date
    Friend WithEvents JS_Label6 As Libs.JS_Label
    Friend WithEvents txtRemarks As Libs.JS_TextBox
End Class
