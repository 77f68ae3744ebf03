<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AP_frmProfileList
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
        Me.dgvList = New Cyvotor.Libs.JS_GridX()
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel()
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label()
        Me.txtProfileID = New Cyvotor.Libs.JS_TextBox()
        Me.chkIsLocked = New Cyvotor.Libs.JS_CheckBox()
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label()
        Me.txtProfileName = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label()
        Me.cmbTransID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label()
        Me.txtCodeID = New Cyvotor.Libs.JS_TextBox()
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label()
        Me.cmbOrglID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label()
        Me.nudiData = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label()
        Me.nudSO_iSOType = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label()
        Me.nudiType = New Cyvotor.Libs.JS_NumericUpDown()
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label()
        Me.cmbAcctID1 = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label()
        Me.cmbAcctID2 = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label()
        Me.cmbAcctID3 = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label12 = New Cyvotor.Libs.JS_Label()
        Me.cmbAcctID4 = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label13 = New Cyvotor.Libs.JS_Label()
        Me.cmbVATAcctID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label14 = New Cyvotor.Libs.JS_Label()
        Me.cmbObjectID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label15 = New Cyvotor.Libs.JS_Label()
        Me.cmbStoreID1 = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label16 = New Cyvotor.Libs.JS_Label()
        Me.cmbStoreID2 = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label17 = New Cyvotor.Libs.JS_Label()
        Me.cmbJobID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label18 = New Cyvotor.Libs.JS_Label()
        Me.cmbCostID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label19 = New Cyvotor.Libs.JS_Label()
        Me.cmbACode1ID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label20 = New Cyvotor.Libs.JS_Label()
        Me.cmbACode2ID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label21 = New Cyvotor.Libs.JS_Label()
        Me.cmbACode3ID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label22 = New Cyvotor.Libs.JS_Label()
        Me.cmbACode4ID = New Cyvotor.Libs.JS_ComboEx()
        Me.JS_Label23 = New Cyvotor.Libs.JS_Label()
        Me.cmbACode5ID = New Cyvotor.Libs.JS_ComboEx()
        Me.chkIsNoneVAT = New Cyvotor.Libs.JS_CheckBox()
        Me.chkIsCheck1 = New Cyvotor.Libs.JS_CheckBox()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSO_iSOType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudiType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Me.dgvList.AutoColumnsName = True
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.IsMenu = True
        Me.dgvList.Location = New System.Drawing.Point(0, 324)
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.Size = New System.Drawing.Size(800, 350)
        Me.dgvList.TabIndex = 0
        '
        'JS_Panel1
        '
        Me.JS_Panel1.Controls.Add(Me.JS_Label1)
        Me.JS_Panel1.Controls.Add(Me.txtProfileID)
        Me.JS_Panel1.Controls.Add(Me.chkIsLocked)
        Me.JS_Panel1.Controls.Add(Me.JS_Label2)
        Me.JS_Panel1.Controls.Add(Me.txtProfileName)
        Me.JS_Panel1.Controls.Add(Me.JS_Label3)
        Me.JS_Panel1.Controls.Add(Me.cmbTransID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label4)
        Me.JS_Panel1.Controls.Add(Me.txtCodeID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label5)
        Me.JS_Panel1.Controls.Add(Me.cmbOrglID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label6)
        Me.JS_Panel1.Controls.Add(Me.nudiData)
        Me.JS_Panel1.Controls.Add(Me.JS_Label7)
        Me.JS_Panel1.Controls.Add(Me.nudSO_iSOType)
        Me.JS_Panel1.Controls.Add(Me.JS_Label8)
        Me.JS_Panel1.Controls.Add(Me.nudiType)
        Me.JS_Panel1.Controls.Add(Me.JS_Label9)
        Me.JS_Panel1.Controls.Add(Me.cmbAcctID1)
        Me.JS_Panel1.Controls.Add(Me.JS_Label10)
        Me.JS_Panel1.Controls.Add(Me.cmbAcctID2)
        Me.JS_Panel1.Controls.Add(Me.JS_Label11)
        Me.JS_Panel1.Controls.Add(Me.cmbAcctID3)
        Me.JS_Panel1.Controls.Add(Me.JS_Label12)
        Me.JS_Panel1.Controls.Add(Me.cmbAcctID4)
        Me.JS_Panel1.Controls.Add(Me.JS_Label13)
        Me.JS_Panel1.Controls.Add(Me.cmbVATAcctID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label14)
        Me.JS_Panel1.Controls.Add(Me.cmbObjectID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label15)
        Me.JS_Panel1.Controls.Add(Me.cmbStoreID1)
        Me.JS_Panel1.Controls.Add(Me.JS_Label16)
        Me.JS_Panel1.Controls.Add(Me.cmbStoreID2)
        Me.JS_Panel1.Controls.Add(Me.JS_Label17)
        Me.JS_Panel1.Controls.Add(Me.cmbJobID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label18)
        Me.JS_Panel1.Controls.Add(Me.cmbCostID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label19)
        Me.JS_Panel1.Controls.Add(Me.cmbACode1ID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label20)
        Me.JS_Panel1.Controls.Add(Me.cmbACode2ID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label21)
        Me.JS_Panel1.Controls.Add(Me.cmbACode3ID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label22)
        Me.JS_Panel1.Controls.Add(Me.cmbACode4ID)
        Me.JS_Panel1.Controls.Add(Me.JS_Label23)
        Me.JS_Panel1.Controls.Add(Me.cmbACode5ID)
        Me.JS_Panel1.Controls.Add(Me.chkIsNoneVAT)
        Me.JS_Panel1.Controls.Add(Me.chkIsCheck1)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel1.Location = New System.Drawing.Point(0, 0)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(800, 324)
        Me.JS_Panel1.TabIndex = 1
        '
        'JS_Label1
        '
        Me.JS_Label1.AutoSize = True
        Me.JS_Label1.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label1.Location = New System.Drawing.Point(8, 11)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Mã định nghĩa:"
        '
        'txtProfileID
        '
        Me.txtProfileID.Location = New System.Drawing.Point(128, 8)
        Me.txtProfileID.LockedEdit = True
        Me.txtProfileID.Name = "txtProfileID"
        Me.txtProfileID.Size = New System.Drawing.Size(200, 20)
        Me.txtProfileID.TabIndex = 1
        '
        'chkIsLocked
        '
        Me.chkIsLocked.AutoSize = True
        Me.chkIsLocked.Location = New System.Drawing.Point(488, 8)
        Me.chkIsLocked.LockedEdit = True
        Me.chkIsLocked.Name = "chkIsLocked"
        Me.chkIsLocked.Size = New System.Drawing.Size(200, 18)
        Me.chkIsLocked.TabIndex = 2
        Me.chkIsLocked.Text = "Ngưng sử dụng"
        Me.chkIsLocked.UseVisualStyleBackColor = True
        '
        'JS_Label2
        '
        Me.JS_Label2.AutoSize = True
        Me.JS_Label2.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label2.Location = New System.Drawing.Point(8, 35)
        Me.JS_Label2.Name = "JS_Label2"
        Me.JS_Label2.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label2.TabIndex = 3
        Me.JS_Label2.Text = "Tên định nghĩa:"
        '
        'txtProfileName
        '
        Me.txtProfileName.Location = New System.Drawing.Point(128, 32)
        Me.txtProfileName.LockedEdit = True
        Me.txtProfileName.Name = "txtProfileName"
        Me.txtProfileName.Size = New System.Drawing.Size(560, 20)
        Me.txtProfileName.TabIndex = 4
        '
        'JS_Label3
        '
        Me.JS_Label3.AutoSize = True
        Me.JS_Label3.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label3.Location = New System.Drawing.Point(8, 59)
        Me.JS_Label3.Name = "JS_Label3"
        Me.JS_Label3.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label3.TabIndex = 5
        Me.JS_Label3.Text = "Nghiệp vụ:"
        '
        'cmbTransID
        '
        Me.cmbTransID.Location = New System.Drawing.Point(128, 56)
        Me.cmbTransID.LockedEdit = True
        Me.cmbTransID.Name = "cmbTransID"
        Me.cmbTransID.Size = New System.Drawing.Size(200, 20)
        Me.cmbTransID.TabIndex = 6
        '
        'JS_Label4
        '
        Me.JS_Label4.AutoSize = True
        Me.JS_Label4.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label4.Location = New System.Drawing.Point(368, 59)
        Me.JS_Label4.Name = "JS_Label4"
        Me.JS_Label4.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label4.TabIndex = 7
        Me.JS_Label4.Text = "Ký hiệu chứng từ:"
        '
        'txtCodeID
        '
        Me.txtCodeID.Location = New System.Drawing.Point(488, 56)
        Me.txtCodeID.LockedEdit = True
        Me.txtCodeID.Name = "txtCodeID"
        Me.txtCodeID.Size = New System.Drawing.Size(200, 20)
        Me.txtCodeID.TabIndex = 8
        '
        'JS_Label5
        '
        Me.JS_Label5.AutoSize = True
        Me.JS_Label5.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label5.Location = New System.Drawing.Point(8, 83)
        Me.JS_Label5.Name = "JS_Label5"
        Me.JS_Label5.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label5.TabIndex = 9
        Me.JS_Label5.Text = "Nguyên tệ:"
        '
        'cmbOrglID
        '
        Me.cmbOrglID.Location = New System.Drawing.Point(128, 80)
        Me.cmbOrglID.LockedEdit = True
        Me.cmbOrglID.Name = "cmbOrglID"
        Me.cmbOrglID.Size = New System.Drawing.Size(200, 20)
        Me.cmbOrglID.TabIndex = 10
        '
        'JS_Label6
        '
        Me.JS_Label6.AutoSize = True
        Me.JS_Label6.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label6.Location = New System.Drawing.Point(368, 83)
        Me.JS_Label6.Name = "JS_Label6"
        Me.JS_Label6.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label6.TabIndex = 11
        Me.JS_Label6.Text = "Tầng dữ liệu:"
        '
        'nudiData
        '
        Me.nudiData.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudiData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiData.Location = New System.Drawing.Point(488, 80)
        Me.nudiData.LockedEdit = True
        Me.nudiData.Name = "nudiData"
        Me.nudiData.Size = New System.Drawing.Size(200, 20)
        Me.nudiData.TabIndex = 12
        '
        'JS_Label7
        '
        Me.JS_Label7.AutoSize = True
        Me.JS_Label7.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label7.Location = New System.Drawing.Point(8, 107)
        Me.JS_Label7.Name = "JS_Label7"
        Me.JS_Label7.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label7.TabIndex = 13
        Me.JS_Label7.Text = "Loại đơn hàng:"
        '
        'nudSO_iSOType
        '
        Me.nudSO_iSOType.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudSO_iSOType.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudSO_iSOType.Location = New System.Drawing.Point(128, 104)
        Me.nudSO_iSOType.LockedEdit = True
        Me.nudSO_iSOType.Name = "nudSO_iSOType"
        Me.nudSO_iSOType.Size = New System.Drawing.Size(200, 20)
        Me.nudSO_iSOType.TabIndex = 14
        '
        'JS_Label8
        '
        Me.JS_Label8.AutoSize = True
        Me.JS_Label8.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label8.Location = New System.Drawing.Point(368, 107)
        Me.JS_Label8.Name = "JS_Label8"
        Me.JS_Label8.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label8.TabIndex = 15
        Me.JS_Label8.Text = "Loại chứng từ:"
        '
        'nudiType
        '
        Me.nudiType.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudiType.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudiType.Location = New System.Drawing.Point(488, 104)
        Me.nudiType.LockedEdit = True
        Me.nudiType.Name = "nudiType"
        Me.nudiType.Size = New System.Drawing.Size(200, 20)
        Me.nudiType.TabIndex = 16
        '
        'JS_Label9
        '
        Me.JS_Label9.AutoSize = True
        Me.JS_Label9.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label9.Location = New System.Drawing.Point(8, 131)
        Me.JS_Label9.Name = "JS_Label9"
        Me.JS_Label9.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label9.TabIndex = 17
        Me.JS_Label9.Text = "Tài khoản 1:"
        '
        'cmbAcctID1
        '
        Me.cmbAcctID1.Location = New System.Drawing.Point(128, 128)
        Me.cmbAcctID1.LockedEdit = True
        Me.cmbAcctID1.Name = "cmbAcctID1"
        Me.cmbAcctID1.Size = New System.Drawing.Size(200, 20)
        Me.cmbAcctID1.TabIndex = 18
        '
        'JS_Label10
        '
        Me.JS_Label10.AutoSize = True
        Me.JS_Label10.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label10.Location = New System.Drawing.Point(368, 131)
        Me.JS_Label10.Name = "JS_Label10"
        Me.JS_Label10.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label10.TabIndex = 19
        Me.JS_Label10.Text = "Tài khoản 2:"
        '
        'cmbAcctID2
        '
        Me.cmbAcctID2.Location = New System.Drawing.Point(488, 128)
        Me.cmbAcctID2.LockedEdit = True
        Me.cmbAcctID2.Name = "cmbAcctID2"
        Me.cmbAcctID2.Size = New System.Drawing.Size(200, 20)
        Me.cmbAcctID2.TabIndex = 20
        '
        'JS_Label11
        '
        Me.JS_Label11.AutoSize = True
        Me.JS_Label11.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label11.Location = New System.Drawing.Point(8, 155)
        Me.JS_Label11.Name = "JS_Label11"
        Me.JS_Label11.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label11.TabIndex = 21
        Me.JS_Label11.Text = "Tài khoản 3:"
        '
        'cmbAcctID3
        '
        Me.cmbAcctID3.Location = New System.Drawing.Point(128, 152)
        Me.cmbAcctID3.LockedEdit = True
        Me.cmbAcctID3.Name = "cmbAcctID3"
        Me.cmbAcctID3.Size = New System.Drawing.Size(200, 20)
        Me.cmbAcctID3.TabIndex = 22
        '
        'JS_Label12
        '
        Me.JS_Label12.AutoSize = True
        Me.JS_Label12.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label12.Location = New System.Drawing.Point(368, 155)
        Me.JS_Label12.Name = "JS_Label12"
        Me.JS_Label12.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label12.TabIndex = 23
        Me.JS_Label12.Text = "Tài khoản 4:"
        '
        'cmbAcctID4
        '
        Me.cmbAcctID4.Location = New System.Drawing.Point(488, 152)
        Me.cmbAcctID4.LockedEdit = True
        Me.cmbAcctID4.Name = "cmbAcctID4"
        Me.cmbAcctID4.Size = New System.Drawing.Size(200, 20)
        Me.cmbAcctID4.TabIndex = 24
        '
        'JS_Label13
        '
        Me.JS_Label13.AutoSize = True
        Me.JS_Label13.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label13.Location = New System.Drawing.Point(8, 179)
        Me.JS_Label13.Name = "JS_Label13"
        Me.JS_Label13.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label13.TabIndex = 25
        Me.JS_Label13.Text = "Tài khoản thuế:"
        '
        'cmbVATAcctID
        '
        Me.cmbVATAcctID.Location = New System.Drawing.Point(128, 176)
        Me.cmbVATAcctID.LockedEdit = True
        Me.cmbVATAcctID.Name = "cmbVATAcctID"
        Me.cmbVATAcctID.Size = New System.Drawing.Size(200, 20)
        Me.cmbVATAcctID.TabIndex = 26
        '
        'JS_Label14
        '
        Me.JS_Label14.AutoSize = True
        Me.JS_Label14.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label14.Location = New System.Drawing.Point(368, 179)
        Me.JS_Label14.Name = "JS_Label14"
        Me.JS_Label14.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label14.TabIndex = 27
        Me.JS_Label14.Text = "Mã đối tượng:"
        '
        'cmbObjectID
        '
        Me.cmbObjectID.Location = New System.Drawing.Point(488, 176)
        Me.cmbObjectID.LockedEdit = True
        Me.cmbObjectID.Name = "cmbObjectID"
        Me.cmbObjectID.Size = New System.Drawing.Size(200, 20)
        Me.cmbObjectID.TabIndex = 28
        '
        'JS_Label15
        '
        Me.JS_Label15.AutoSize = True
        Me.JS_Label15.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label15.Location = New System.Drawing.Point(8, 203)
        Me.JS_Label15.Name = "JS_Label15"
        Me.JS_Label15.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label15.TabIndex = 29
        Me.JS_Label15.Text = "Kho 1:"
        '
        'cmbStoreID1
        '
        Me.cmbStoreID1.Location = New System.Drawing.Point(128, 200)
        Me.cmbStoreID1.LockedEdit = True
        Me.cmbStoreID1.Name = "cmbStoreID1"
        Me.cmbStoreID1.Size = New System.Drawing.Size(200, 20)
        Me.cmbStoreID1.TabIndex = 30
        '
        'JS_Label16
        '
        Me.JS_Label16.AutoSize = True
        Me.JS_Label16.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label16.Location = New System.Drawing.Point(368, 203)
        Me.JS_Label16.Name = "JS_Label16"
        Me.JS_Label16.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label16.TabIndex = 31
        Me.JS_Label16.Text = "Kho 2:"
        '
        'cmbStoreID2
        '
        Me.cmbStoreID2.Location = New System.Drawing.Point(488, 200)
        Me.cmbStoreID2.LockedEdit = True
        Me.cmbStoreID2.Name = "cmbStoreID2"
        Me.cmbStoreID2.Size = New System.Drawing.Size(200, 20)
        Me.cmbStoreID2.TabIndex = 32
        '
        'JS_Label17
        '
        Me.JS_Label17.AutoSize = True
        Me.JS_Label17.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label17.Location = New System.Drawing.Point(8, 227)
        Me.JS_Label17.Name = "JS_Label17"
        Me.JS_Label17.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label17.TabIndex = 33
        Me.JS_Label17.Text = "Trung tâm chi phí:"
        '
        'cmbJobID
        '
        Me.cmbJobID.Location = New System.Drawing.Point(128, 224)
        Me.cmbJobID.LockedEdit = True
        Me.cmbJobID.Name = "cmbJobID"
        Me.cmbJobID.Size = New System.Drawing.Size(200, 20)
        Me.cmbJobID.TabIndex = 34
        '
        'JS_Label18
        '
        Me.JS_Label18.AutoSize = True
        Me.JS_Label18.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label18.Location = New System.Drawing.Point(368, 227)
        Me.JS_Label18.Name = "JS_Label18"
        Me.JS_Label18.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label18.TabIndex = 35
        Me.JS_Label18.Text = "Khoản mục phí:"
        '
        'cmbCostID
        '
        Me.cmbCostID.Location = New System.Drawing.Point(488, 224)
        Me.cmbCostID.LockedEdit = True
        Me.cmbCostID.Name = "cmbCostID"
        Me.cmbCostID.Size = New System.Drawing.Size(200, 20)
        Me.cmbCostID.TabIndex = 36
        '
        'JS_Label19
        '
        Me.JS_Label19.AutoSize = True
        Me.JS_Label19.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label19.Location = New System.Drawing.Point(8, 251)
        Me.JS_Label19.Name = "JS_Label19"
        Me.JS_Label19.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label19.TabIndex = 37
        Me.JS_Label19.Text = "Mã phân tích 1:"
        '
        'cmbACode1ID
        '
        Me.cmbACode1ID.Location = New System.Drawing.Point(128, 248)
        Me.cmbACode1ID.LockedEdit = True
        Me.cmbACode1ID.Name = "cmbACode1ID"
        Me.cmbACode1ID.Size = New System.Drawing.Size(200, 20)
        Me.cmbACode1ID.TabIndex = 38
        '
        'JS_Label20
        '
        Me.JS_Label20.AutoSize = True
        Me.JS_Label20.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label20.Location = New System.Drawing.Point(368, 251)
        Me.JS_Label20.Name = "JS_Label20"
        Me.JS_Label20.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label20.TabIndex = 39
        Me.JS_Label20.Text = "Mã phân tích 2:"
        '
        'cmbACode2ID
        '
        Me.cmbACode2ID.Location = New System.Drawing.Point(488, 248)
        Me.cmbACode2ID.LockedEdit = True
        Me.cmbACode2ID.Name = "cmbACode2ID"
        Me.cmbACode2ID.Size = New System.Drawing.Size(200, 20)
        Me.cmbACode2ID.TabIndex = 40
        '
        'JS_Label21
        '
        Me.JS_Label21.AutoSize = True
        Me.JS_Label21.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label21.Location = New System.Drawing.Point(8, 275)
        Me.JS_Label21.Name = "JS_Label21"
        Me.JS_Label21.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label21.TabIndex = 41
        Me.JS_Label21.Text = "Mã phân tích 3:"
        '
        'cmbACode3ID
        '
        Me.cmbACode3ID.Location = New System.Drawing.Point(128, 272)
        Me.cmbACode3ID.LockedEdit = True
        Me.cmbACode3ID.Name = "cmbACode3ID"
        Me.cmbACode3ID.Size = New System.Drawing.Size(200, 20)
        Me.cmbACode3ID.TabIndex = 42
        '
        'JS_Label22
        '
        Me.JS_Label22.AutoSize = True
        Me.JS_Label22.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label22.Location = New System.Drawing.Point(368, 275)
        Me.JS_Label22.Name = "JS_Label22"
        Me.JS_Label22.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label22.TabIndex = 43
        Me.JS_Label22.Text = "Mã phân tích 4:"
        '
        'cmbACode4ID
        '
        Me.cmbACode4ID.Location = New System.Drawing.Point(488, 272)
        Me.cmbACode4ID.LockedEdit = True
        Me.cmbACode4ID.Name = "cmbACode4ID"
        Me.cmbACode4ID.Size = New System.Drawing.Size(200, 20)
        Me.cmbACode4ID.TabIndex = 44
        '
        'JS_Label23
        '
        Me.JS_Label23.AutoSize = True
        Me.JS_Label23.BackColor = System.Drawing.Color.Transparent
        Me.JS_Label23.Location = New System.Drawing.Point(8, 299)
        Me.JS_Label23.Name = "JS_Label23"
        Me.JS_Label23.Size = New System.Drawing.Size(116, 14)
        Me.JS_Label23.TabIndex = 45
        Me.JS_Label23.Text = "Mã phân tích 5:"
        '
        'cmbACode5ID
        '
        Me.cmbACode5ID.Location = New System.Drawing.Point(128, 296)
        Me.cmbACode5ID.LockedEdit = True
        Me.cmbACode5ID.Name = "cmbACode5ID"
        Me.cmbACode5ID.Size = New System.Drawing.Size(200, 20)
        Me.cmbACode5ID.TabIndex = 46
        '
        'chkIsNoneVAT
        '
        Me.chkIsNoneVAT.AutoSize = True
        Me.chkIsNoneVAT.Location = New System.Drawing.Point(368, 296)
        Me.chkIsNoneVAT.LockedEdit = True
        Me.chkIsNoneVAT.Name = "chkIsNoneVAT"
        Me.chkIsNoneVAT.Size = New System.Drawing.Size(180, 18)
        Me.chkIsNoneVAT.TabIndex = 47
        Me.chkIsNoneVAT.Text = "Không hạch toán thuế GTGT"
        Me.chkIsNoneVAT.UseVisualStyleBackColor = True
        '
        'chkIsCheck1
        '
        Me.chkIsCheck1.AutoSize = True
        Me.chkIsCheck1.Location = New System.Drawing.Point(560, 296)
        Me.chkIsCheck1.LockedEdit = True
        Me.chkIsCheck1.Name = "chkIsCheck1"
        Me.chkIsCheck1.Size = New System.Drawing.Size(128, 18)
        Me.chkIsCheck1.TabIndex = 48
        Me.chkIsCheck1.Text = "Tùy chọn 1"
        Me.chkIsCheck1.UseVisualStyleBackColor = True
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBar1.BarVisible = True
        Me.JS_ActionBar1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_ActionBar1.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_ActionBar1.AddEnable = True
        Me.JS_ActionBar1.AddText = "&Thêm"
        Me.JS_ActionBar1.AddVisible = True
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.DelEnable = True
        Me.JS_ActionBar1.DelText = "&Xóa"
        Me.JS_ActionBar1.DelVisible = True
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = True
        Me.JS_ActionBar1.CloseEnable = True
        Me.JS_ActionBar1.CloseText = "Đó&ng"
        Me.JS_ActionBar1.CloseVisible = True
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 674)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.Size = New System.Drawing.Size(800, 26)
        Me.JS_ActionBar1.TabIndex = 2
        '
        'AP_frmProfileList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 700)
        Me.Controls.Add(Me.dgvList)
        Me.Controls.Add(Me.JS_Panel1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.KeyPreview = True
        Me.Name = "AP_frmProfileList"
        Me.Text = "Định nghĩa nghiệp vụ"
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSO_iSOType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudiType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_Panel1.ResumeLayout(False)
        Me.JS_Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvList As Cyvotor.Libs.JS_GridX
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtProfileID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents chkIsLocked As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtProfileName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbTransID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtCodeID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbOrglID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label6 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudiData As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudSO_iSOType As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label8 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudiType As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label9 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbAcctID1 As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label10 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbAcctID2 As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label11 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbAcctID3 As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label12 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbAcctID4 As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label13 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbVATAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label14 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbObjectID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label15 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbStoreID1 As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label16 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbStoreID2 As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label17 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbJobID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label18 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbCostID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label19 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode1ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label20 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode2ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label21 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode3ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label22 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode4ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label23 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode5ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents chkIsNoneVAT As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsCheck1 As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
End Class
