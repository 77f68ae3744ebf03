<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HR_frmEmployeeFamily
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
        Me.txtRefName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.txtRefRelation = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.cldBirthDay = New Cyvotor.Libs.JS_Date()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.txtRefIDCard = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.txtRefAddress = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.txtRefTel = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label()
        Me.txtRefTaxCode = New Cyvotor.Libs.JS_TextBox()
        Me.chkIsDependent = New Cyvotor.Libs.JS_CheckBox()
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label()
        Me.cmbPeriodID1 = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label()
        Me.cmbPeriodID2 = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label12 = New Cyvotor.Libs.JS_Label()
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
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 304)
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
        Me.JS_Panel1.Controls.Add(Me.txtRefName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.txtRefRelation)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.cldBirthDay)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.txtRefIDCard)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.txtRefAddress)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.txtRefTel)
        Me.JS_Panel1.Controls.Add(Me.JS_Label8)
        Me.JS_Panel1.Controls.Add(Me.txtRefTaxCode)
        Me.JS_Panel1.Controls.Add(Me.chkIsDependent)
        Me.JS_Panel1.Controls.Add(Me.JS_Label10)
        Me.JS_Panel1.Controls.Add(Me.cmbPeriodID1)
        Me.JS_Panel1.Controls.Add(Me.JS_Label11)
        Me.JS_Panel1.Controls.Add(Me.cmbPeriodID2)
        Me.JS_Panel1.Controls.Add(Me.JS_Label12)
        Me.JS_Panel1.Controls.Add(Me.txtRemarks)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(3, 3)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(381, 294)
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
        Me.JS_Label2.Text = "Họ và tên:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRefName
        '
        Me.txtRefName.Location = New System.Drawing.Point(125, 33)
        Me.txtRefName.Name = "txtRefName"
        Me.txtRefName.Size = New System.Drawing.Size(245, 20)
        Me.txtRefName.TabIndex = 3
        Me.txtRefName.LockedEdit = True
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.Location = New System.Drawing.Point(12, 56)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(110, 20)
        Me.JS_Label3.TabIndex = 4
        Me.JS_Label3.Text = "Quan hệ:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRefRelation
        '
        Me.txtRefRelation.Location = New System.Drawing.Point(125, 56)
        Me.txtRefRelation.Name = "txtRefRelation"
        Me.txtRefRelation.Size = New System.Drawing.Size(245, 20)
        Me.txtRefRelation.TabIndex = 5
        Me.txtRefRelation.LockedEdit = True
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.Location = New System.Drawing.Point(12, 79)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(110, 20)
        Me.JS_Label4.TabIndex = 6
        Me.JS_Label4.Text = "Ngày sinh:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cldBirthDay
        '
        Me.cldBirthDay.Location = New System.Drawing.Point(125, 79)
        Me.cldBirthDay.Name = "cldBirthDay"
        Me.cldBirthDay.Size = New System.Drawing.Size(90, 20)
        Me.cldBirthDay.TabIndex = 7
        Me.cldBirthDay.LockedEdit = True
        Me.cldBirthDay.Format = "Short"
        Me.cldBirthDay.Mask = "00/00/0000"
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.Location = New System.Drawing.Point(12, 102)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(110, 20)
        Me.JS_Label5.TabIndex = 8
        Me.JS_Label5.Text = "Số CMND:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRefIDCard
        '
        Me.txtRefIDCard.Location = New System.Drawing.Point(125, 102)
        Me.txtRefIDCard.Name = "txtRefIDCard"
        Me.txtRefIDCard.Size = New System.Drawing.Size(245, 20)
        Me.txtRefIDCard.TabIndex = 9
        Me.txtRefIDCard.LockedEdit = True
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.Location = New System.Drawing.Point(12, 125)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(110, 20)
        Me.JS_Label6.TabIndex = 10
        Me.JS_Label6.Text = "Địa chỉ:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRefAddress
        '
        Me.txtRefAddress.Location = New System.Drawing.Point(125, 125)
        Me.txtRefAddress.Name = "txtRefAddress"
        Me.txtRefAddress.Size = New System.Drawing.Size(245, 20)
        Me.txtRefAddress.TabIndex = 11
        Me.txtRefAddress.LockedEdit = True
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.Location = New System.Drawing.Point(12, 148)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(110, 20)
        Me.JS_Label7.TabIndex = 12
        Me.JS_Label7.Text = "Điện thoại:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRefTel
        '
        Me.txtRefTel.Location = New System.Drawing.Point(125, 148)
        Me.txtRefTel.Name = "txtRefTel"
        Me.txtRefTel.Size = New System.Drawing.Size(245, 20)
        Me.txtRefTel.TabIndex = 13
        Me.txtRefTel.LockedEdit = True
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.Location = New System.Drawing.Point(12, 171)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(110, 20)
        Me.JS_Label8.TabIndex = 14
        Me.JS_Label8.Text = "Mã số thuế:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRefTaxCode
        '
        Me.txtRefTaxCode.Location = New System.Drawing.Point(125, 171)
        Me.txtRefTaxCode.Name = "txtRefTaxCode"
        Me.txtRefTaxCode.Size = New System.Drawing.Size(245, 20)
        Me.txtRefTaxCode.TabIndex = 15
        Me.txtRefTaxCode.LockedEdit = True
        '
        'chkIsDependent
        '
        Me.chkIsDependent.Location = New System.Drawing.Point(125, 194)
        Me.chkIsDependent.Name = "chkIsDependent"
        Me.chkIsDependent.Size = New System.Drawing.Size(200, 20)
        Me.chkIsDependent.TabIndex = 16
        Me.chkIsDependent.LockedEdit = True
        Me.chkIsDependent.Text = "Người phụ thuộc"
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.Location = New System.Drawing.Point(12, 217)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(110, 20)
        Me.JS_Label10.TabIndex = 17
        Me.JS_Label10.Text = "Từ kỳ:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPeriodID1
        '
        Me.cmbPeriodID1.Location = New System.Drawing.Point(125, 217)
        Me.cmbPeriodID1.Name = "cmbPeriodID1"
        Me.cmbPeriodID1.Size = New System.Drawing.Size(130, 20)
        Me.cmbPeriodID1.TabIndex = 18
        Me.cmbPeriodID1.LockedEdit = True
        Me.cmbPeriodID1.ColumnShow = CType(2, Byte)
        Me.cmbPeriodID1.SelectedIndex = -1
        '
        'JS_Label11
        '
        Me.JS_Label11.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label11.ForeColor = System.Drawing.Color.White
        Me.JS_Label11.Location = New System.Drawing.Point(12, 240)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(110, 20)
        Me.JS_Label11.TabIndex = 19
        Me.JS_Label11.Text = "Đến kỳ:"
        Me.JS_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPeriodID2
        '
        Me.cmbPeriodID2.Location = New System.Drawing.Point(125, 240)
        Me.cmbPeriodID2.Name = "cmbPeriodID2"
        Me.cmbPeriodID2.Size = New System.Drawing.Size(130, 20)
        Me.cmbPeriodID2.TabIndex = 20
        Me.cmbPeriodID2.LockedEdit = True
        Me.cmbPeriodID2.ColumnShow = CType(2, Byte)
        Me.cmbPeriodID2.SelectedIndex = -1
        '
        'JS_Label12
        '
        Me.JS_Label12.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label12.ForeColor = System.Drawing.Color.White
        Me.JS_Label12.Location = New System.Drawing.Point(12, 263)
        Me.JS_Label12.Name = "JS_Label12"
        Me.JS_Label12.Size = New System.Drawing.Size(110, 20)
        Me.JS_Label12.TabIndex = 21
        Me.JS_Label12.Text = "Ghi chú:"
        Me.JS_Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(125, 263)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(245, 20)
        Me.txtRemarks.TabIndex = 22
        Me.txtRemarks.LockedEdit = True
        '
        'HR_frmEmployeeFamily
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(387, 333)
        Me.Controls.Add(Me.JS_Panel1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HR_frmEmployeeFamily"
        Me.Text = "Thân nhân"
        Me.JS_Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_ActionBar1 As Libs.JS_ActionBar
    Friend WithEvents JS_Panel1 As Libs.JS_Panel
    Friend WithEvents JS_Label1 As Libs.JS_Label
    Friend WithEvents txtEmployeeName As Libs.JS_TextBox
    Friend WithEvents JS_Label2 As Libs.JS_Label
    Friend WithEvents txtRefName As Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Libs.JS_Label
    Friend WithEvents txtRefRelation As Libs.JS_TextBox
    Friend WithEvents JS_Label4 As Libs.JS_Label
    Friend WithEvents cldBirthDay As Libs.JS_Date
    Friend WithEvents JS_Label5 As Libs.JS_Label
    Friend WithEvents txtRefIDCard As Libs.JS_TextBox
    Friend WithEvents JS_Label6 As Libs.JS_Label
    Friend WithEvents txtRefAddress As Libs.JS_TextBox
    Friend WithEvents JS_Label7 As Libs.JS_Label
    Friend WithEvents txtRefTel As Libs.JS_TextBox
    Friend WithEvents JS_Label8 As Libs.JS_Label
    Friend WithEvents txtRefTaxCode As Libs.JS_TextBox
    Friend WithEvents chkIsDependent As Libs.JS_CheckBox
    Friend WithEvents JS_Label10 As Libs.JS_Label
    Friend WithEvents cmbPeriodID1 As Libs.JS_ComboEx
    Friend WithEvents JS_Label11 As Libs.JS_Label
    Friend WithEvents cmbPeriodID2 As Libs.JS_ComboEx
    Friend WithEvents JS_Label12 As Libs.JS_Label
    Friend WithEvents txtRemarks As Libs.JS_TextBox
End Class
