<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HR_frmEmployeeJob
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
        Me.txtDecisionNo = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.cldDecisionDate = New Cyvotor.Libs.JS_Date()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.cldBeginDate = New Cyvotor.Libs.JS_Date()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.cmbDepartmentID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.cmbJobTitleID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.cmbManagerID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label()
        Me.cmbSignerID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label()
        Me.cldSignerDate = New Cyvotor.Libs.JS_Date()
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label()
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
        Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 258)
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
        Me.JS_Panel1.Controls.Add(Me.txtDecisionNo)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.cldDecisionDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.cldBeginDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.cmbDepartmentID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.cmbJobTitleID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.cmbManagerID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label8)
        Me.JS_Panel1.Controls.Add(Me.cmbSignerID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label9)
        Me.JS_Panel1.Controls.Add(Me.cldSignerDate)
        Me.JS_Panel1.Controls.Add(Me.JS_Label10)
        Me.JS_Panel1.Controls.Add(Me.txtRemarks)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(3, 3)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(381, 248)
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
        Me.JS_Label2.Text = "Quyết định số:"
        Me.JS_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDecisionNo
        '
        Me.txtDecisionNo.Location = New System.Drawing.Point(125, 33)
        Me.txtDecisionNo.Name = "txtDecisionNo"
        Me.txtDecisionNo.Size = New System.Drawing.Size(245, 20)
        Me.txtDecisionNo.TabIndex = 3
        Me.txtDecisionNo.LockedEdit = True
        '
        'JS_Label3
        '
        Me.JS_Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label3.ForeColor = System.Drawing.Color.White
        Me.JS_Label3.Location = New System.Drawing.Point(12, 56)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(110, 20)
        Me.JS_Label3.TabIndex = 4
        Me.JS_Label3.Text = "Ngày quyết định:"
        Me.JS_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cldDecisionDate
        '
        Me.cldDecisionDate.Location = New System.Drawing.Point(125, 56)
        Me.cldDecisionDate.Name = "cldDecisionDate"
        Me.cldDecisionDate.Size = New System.Drawing.Size(90, 20)
        Me.cldDecisionDate.TabIndex = 5
        Me.cldDecisionDate.LockedEdit = True
        Me.cldDecisionDate.Format = "Short"
        Me.cldDecisionDate.Mask = "00/00/0000"
        '
        'JS_Label4
        '
        Me.JS_Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label4.ForeColor = System.Drawing.Color.White
        Me.JS_Label4.Location = New System.Drawing.Point(12, 79)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(110, 20)
        Me.JS_Label4.TabIndex = 6
        Me.JS_Label4.Text = "Ngày hiệu lực:"
        Me.JS_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cldBeginDate
        '
        Me.cldBeginDate.Location = New System.Drawing.Point(125, 79)
        Me.cldBeginDate.Name = "cldBeginDate"
        Me.cldBeginDate.Size = New System.Drawing.Size(90, 20)
        Me.cldBeginDate.TabIndex = 7
        Me.cldBeginDate.LockedEdit = True
        Me.cldBeginDate.Format = "Short"
        Me.cldBeginDate.Mask = "00/00/0000"
        '
        'JS_Label5
        '
        Me.JS_Label5.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label5.ForeColor = System.Drawing.Color.White
        Me.JS_Label5.Location = New System.Drawing.Point(12, 102)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(110, 20)
        Me.JS_Label5.TabIndex = 8
        Me.JS_Label5.Text = "Bộ phận:"
        Me.JS_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbDepartmentID
        '
        Me.cmbDepartmentID.Location = New System.Drawing.Point(125, 102)
        Me.cmbDepartmentID.Name = "cmbDepartmentID"
        Me.cmbDepartmentID.Size = New System.Drawing.Size(130, 20)
        Me.cmbDepartmentID.TabIndex = 9
        Me.cmbDepartmentID.LockedEdit = True
        Me.cmbDepartmentID.ColumnShow = CType(2, Byte)
        Me.cmbDepartmentID.SelectedIndex = -1
        '
        'JS_Label6
        '
        Me.JS_Label6.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label6.ForeColor = System.Drawing.Color.White
        Me.JS_Label6.Location = New System.Drawing.Point(12, 125)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(110, 20)
        Me.JS_Label6.TabIndex = 10
        Me.JS_Label6.Text = "Chức vụ:"
        Me.JS_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbJobTitleID
        '
        Me.cmbJobTitleID.Location = New System.Drawing.Point(125, 125)
        Me.cmbJobTitleID.Name = "cmbJobTitleID"
        Me.cmbJobTitleID.Size = New System.Drawing.Size(130, 20)
        Me.cmbJobTitleID.TabIndex = 11
        Me.cmbJobTitleID.LockedEdit = True
        Me.cmbJobTitleID.ColumnShow = CType(2, Byte)
        Me.cmbJobTitleID.SelectedIndex = -1
        '
        'JS_Label7
        '
        Me.JS_Label7.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label7.ForeColor = System.Drawing.Color.White
        Me.JS_Label7.Location = New System.Drawing.Point(12, 148)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(110, 20)
        Me.JS_Label7.TabIndex = 12
        Me.JS_Label7.Text = "Quản lý:"
        Me.JS_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbManagerID
        '
        Me.cmbManagerID.Location = New System.Drawing.Point(125, 148)
        Me.cmbManagerID.Name = "cmbManagerID"
        Me.cmbManagerID.Size = New System.Drawing.Size(130, 20)
        Me.cmbManagerID.TabIndex = 13
        Me.cmbManagerID.LockedEdit = True
        Me.cmbManagerID.ColumnShow = CType(2, Byte)
        Me.cmbManagerID.SelectedIndex = -1
        '
        'JS_Label8
        '
        Me.JS_Label8.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label8.ForeColor = System.Drawing.Color.White
        Me.JS_Label8.Location = New System.Drawing.Point(12, 171)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(110, 20)
        Me.JS_Label8.TabIndex = 14
        Me.JS_Label8.Text = "Người ký:"
        Me.JS_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSignerID
        '
        Me.cmbSignerID.Location = New System.Drawing.Point(125, 171)
        Me.cmbSignerID.Name = "cmbSignerID"
        Me.cmbSignerID.Size = New System.Drawing.Size(130, 20)
        Me.cmbSignerID.TabIndex = 15
        Me.cmbSignerID.LockedEdit = True
        Me.cmbSignerID.ColumnShow = CType(2, Byte)
        Me.cmbSignerID.SelectedIndex = -1
        '
        'JS_Label9
        '
        Me.JS_Label9.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label9.ForeColor = System.Drawing.Color.White
        Me.JS_Label9.Location = New System.Drawing.Point(12, 194)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(110, 20)
        Me.JS_Label9.TabIndex = 16
        Me.JS_Label9.Text = "Ngày ký:"
        Me.JS_Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cldSignerDate
        '
        Me.cldSignerDate.Location = New System.Drawing.Point(125, 194)
        Me.cldSignerDate.Name = "cldSignerDate"
        Me.cldSignerDate.Size = New System.Drawing.Size(90, 20)
        Me.cldSignerDate.TabIndex = 17
        Me.cldSignerDate.LockedEdit = True
        Me.cldSignerDate.Format = "Short"
        Me.cldSignerDate.Mask = "00/00/0000"
        '
        'JS_Label10
        '
        Me.JS_Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label10.ForeColor = System.Drawing.Color.White
        Me.JS_Label10.Location = New System.Drawing.Point(12, 217)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(110, 20)
        Me.JS_Label10.TabIndex = 18
        Me.JS_Label10.Text = "Ghi chú:"
        Me.JS_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(125, 217)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(245, 20)
        Me.txtRemarks.TabIndex = 19
        Me.txtRemarks.LockedEdit = True
        '
        'HR_frmEmployeeJob
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(387, 287)
        Me.Controls.Add(Me.JS_Panel1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HR_frmEmployeeJob"
        Me.Text = "Quá trình công tác"
        Me.JS_Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_ActionBar1 As Libs.JS_ActionBar
    Friend WithEvents JS_Panel1 As Libs.JS_Panel
    Friend WithEvents JS_Label1 As Libs.JS_Label
    Friend WithEvents txtEmployeeName As Libs.JS_TextBox
    Friend WithEvents JS_Label2 As Libs.JS_Label
    Friend WithEvents txtDecisionNo As Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Libs.JS_Label
    Friend WithEvents cldDecisionDate As Libs.JS_Date
    Friend WithEvents JS_Label4 As Libs.JS_Label
    Friend WithEvents cldBeginDate As Libs.JS_Date
    Friend WithEvents JS_Label5 As Libs.JS_Label
    Friend WithEvents cmbDepartmentID As Libs.JS_ComboEx
    Friend WithEvents JS_Label6 As Libs.JS_Label
    Friend WithEvents cmbJobTitleID As Libs.JS_ComboEx
    Friend WithEvents JS_Label7 As Libs.JS_Label
    Friend WithEvents cmbManagerID As Libs.JS_ComboEx
    Friend WithEvents JS_Label8 As Libs.JS_Label
    Friend WithEvents cmbSignerID As Libs.JS_ComboEx
    Friend WithEvents JS_Label9 As Libs.JS_Label
    Friend WithEvents cldSignerDate As Libs.JS_Date
    Friend WithEvents JS_Label10 As Libs.JS_Label
    Friend WithEvents txtRemarks As Libs.JS_TextBox
End Class
