Partial Public Class HR_frmEmployeeList
    Inherits Cyvotor.Libs.JS_Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HR_frmEmployeeList))
        Dim SuperTabColorTable1 As DevComponents.DotNetBar.Rendering.SuperTabColorTable = New DevComponents.DotNetBar.Rendering.SuperTabColorTable
        Dim SuperTabLinearGradientColorTable1 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.JS_ActionBarEmp = New Cyvotor.Libs.JS_ActionBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.SuperTabControl3 = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel9 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvContract = New Cyvotor.Libs.JS_Grid
        Me.Label5 = New System.Windows.Forms.Label
        Me.JS_ActionBarContract = New Cyvotor.Libs.JS_ActionBar
        Me.tabContract = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel15 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvFile = New Cyvotor.Libs.JS_Grid
        Me.Label9 = New System.Windows.Forms.Label
        Me.JS_ActionBarFile = New Cyvotor.Libs.JS_ActionBar
        Me.tabFile = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel19 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvVL = New Cyvotor.Libs.JS_GridX
        Me.tabVacation = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel14 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvExp = New Cyvotor.Libs.JS_Grid
        Me.Label7 = New System.Windows.Forms.Label
        Me.JS_ActionBarExp = New Cyvotor.Libs.JS_ActionBar
        Me.tabExperience = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel13 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvJob = New Cyvotor.Libs.JS_Grid
        Me.Label6 = New System.Windows.Forms.Label
        Me.JS_ActionBarJob = New Cyvotor.Libs.JS_ActionBar
        Me.tabJob = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel12 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvDegree = New Cyvotor.Libs.JS_Grid
        Me.Label10 = New System.Windows.Forms.Label
        Me.JS_ActionBarDegree = New Cyvotor.Libs.JS_ActionBar
        Me.tabDegree = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel20 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvPause = New Cyvotor.Libs.JS_Grid
        Me.Label3 = New System.Windows.Forms.Label
        Me.JS_ActionBarPause = New Cyvotor.Libs.JS_ActionBar
        Me.tabPause = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel21 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvAccid = New Cyvotor.Libs.JS_Grid
        Me.Label12 = New System.Windows.Forms.Label
        Me.JS_ActionBarAccid = New Cyvotor.Libs.JS_ActionBar
        Me.tabAccid = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel18 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvBHYT = New Cyvotor.Libs.JS_Grid
        Me.Label11 = New System.Windows.Forms.Label
        Me.JS_ActionBarBHYT = New Cyvotor.Libs.JS_ActionBar
        Me.tabBHYT = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel10 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvFamily = New Cyvotor.Libs.JS_Grid
        Me.Label8 = New System.Windows.Forms.Label
        Me.JS_ActionBarFamily = New Cyvotor.Libs.JS_ActionBar
        Me.tabFamily = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel6 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvPIT = New Cyvotor.Libs.JS_GridX
        Me.tabPIT = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvInsur = New Cyvotor.Libs.JS_GridX
        Me.tabInsur = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvIncome = New Cyvotor.Libs.JS_GridX
        Me.tabIncome = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel11 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.dgvSalary = New Cyvotor.Libs.JS_Grid
        Me.Label4 = New System.Windows.Forms.Label
        Me.JS_ActionBarSalary = New Cyvotor.Libs.JS_ActionBar
        Me.tabSalary = New DevComponents.DotNetBar.SuperTabItem
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuperTabControl2 = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.btnIDE = New Cyvotor.Libs.JS_Button
        Me.cldJoinDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label72 = New Cyvotor.Libs.JS_Label
        Me.cmbUserID = New Cyvotor.Libs.JS_ComboEx
        Me.cmbNativeProvinceID = New Cyvotor.Libs.JS_ComboEx
        Me.txtGender = New Cyvotor.Libs.JS_TextBox
        Me.cmbGender = New Cyvotor.Libs.JS_ComboEx
        Me.txtEmployeeNameASCII = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label3 = New Cyvotor.Libs.JS_Label
        Me.cldEnterDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label66 = New Cyvotor.Libs.JS_Label
        Me.JS_Label55 = New Cyvotor.Libs.JS_Label
        Me.txtTAXCode = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label23 = New Cyvotor.Libs.JS_Label
        Me.JS_Panel2 = New Cyvotor.Libs.JS_Panel
        Me.txtP_Web = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label34 = New Cyvotor.Libs.JS_Label
        Me.txtP_Twitter = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label33 = New Cyvotor.Libs.JS_Label
        Me.txtP_Facebook = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label32 = New Cyvotor.Libs.JS_Label
        Me.txtP_Skype = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label31 = New Cyvotor.Libs.JS_Label
        Me.txtP_EmailLive = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label30 = New Cyvotor.Libs.JS_Label
        Me.txtP_EmailGmail = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label29 = New Cyvotor.Libs.JS_Label
        Me.txtP_EmailYahoo = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label28 = New Cyvotor.Libs.JS_Label
        Me.txtP_OfficeEmail = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label27 = New Cyvotor.Libs.JS_Label
        Me.txtP_HomeTel = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label26 = New Cyvotor.Libs.JS_Label
        Me.txtP_OfficeTel = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label25 = New Cyvotor.Libs.JS_Label
        Me.txtP_Mobile = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label24 = New Cyvotor.Libs.JS_Label
        Me.JS_Label22 = New Cyvotor.Libs.JS_Label
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.cmbNationID = New Cyvotor.Libs.JS_ComboEx
        Me.cmbReligionID = New Cyvotor.Libs.JS_ComboEx
        Me.cmbEthnicID = New Cyvotor.Libs.JS_ComboEx
        Me.cmbMaritalID = New Cyvotor.Libs.JS_ComboEx
        Me.cmbDegreeID = New Cyvotor.Libs.JS_ComboEx
        Me.cmbIDProvinceID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label71 = New Cyvotor.Libs.JS_Label
        Me.JS_Label70 = New Cyvotor.Libs.JS_Label
        Me.JS_Label21 = New Cyvotor.Libs.JS_Label
        Me.JS_Label20 = New Cyvotor.Libs.JS_Label
        Me.JS_Label19 = New Cyvotor.Libs.JS_Label
        Me.JS_Label18 = New Cyvotor.Libs.JS_Label
        Me.cldPassportDue = New Cyvotor.Libs.JS_Date
        Me.JS_Label17 = New Cyvotor.Libs.JS_Label
        Me.txtPassportPlace = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label14 = New Cyvotor.Libs.JS_Label
        Me.cldPassportDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label15 = New Cyvotor.Libs.JS_Label
        Me.txtPassportNo = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label16 = New Cyvotor.Libs.JS_Label
        Me.txtIDPlace = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label13 = New Cyvotor.Libs.JS_Label
        Me.cldIDDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label12 = New Cyvotor.Libs.JS_Label
        Me.txtIDNumber = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label11 = New Cyvotor.Libs.JS_Label
        Me.JS_Label10 = New Cyvotor.Libs.JS_Label
        Me.txtNative = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label9 = New Cyvotor.Libs.JS_Label
        Me.txtBirthPlace = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label8 = New Cyvotor.Libs.JS_Label
        Me.cldBirthDay = New Cyvotor.Libs.JS_Date
        Me.JS_Label7 = New Cyvotor.Libs.JS_Label
        Me.JS_Label6 = New Cyvotor.Libs.JS_Label
        Me.txtEmployeeName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label5 = New Cyvotor.Libs.JS_Label
        Me.txtBarCode = New Cyvotor.Libs.JS_TextBox
        Me.txtEmployeeID = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label2 = New Cyvotor.Libs.JS_Label
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.picPicture = New System.Windows.Forms.PictureBox
        Me.tabGeneral = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel17 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.JS_GroupBox8 = New Cyvotor.Libs.JS_GroupBox
        Me.btnQUndo = New Cyvotor.Libs.JS_Button
        Me.txtQuitedText = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label73 = New Cyvotor.Libs.JS_Label
        Me.btnQSave = New Cyvotor.Libs.JS_Button
        Me.btnQEdit = New Cyvotor.Libs.JS_Button
        Me.txtQuitName = New Cyvotor.Libs.JS_TextBox
        Me.cmbQuitID = New Cyvotor.Libs.JS_ComboEx
        Me.btnQuitID = New Cyvotor.Libs.JS_Button
        Me.txtQuitedNo = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label4 = New Cyvotor.Libs.JS_Label
        Me.cldQuitedDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label69 = New Cyvotor.Libs.JS_Label
        Me.JS_Label68 = New Cyvotor.Libs.JS_Label
        Me.cldQuitDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label67 = New Cyvotor.Libs.JS_Label
        Me.JS_GroupBox7 = New Cyvotor.Libs.JS_GroupBox
        Me.txtBranchID = New Cyvotor.Libs.JS_TextBox
        Me.cmbDepartmentID = New Cyvotor.Libs.JS_ComboEx
        Me.cmbManagerID = New Cyvotor.Libs.JS_ComboEx
        Me.cmbJobTitleID = New Cyvotor.Libs.JS_ComboEx
        Me.cmbSignerID = New Cyvotor.Libs.JS_ComboEx
        Me.txtManagerName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label56 = New Cyvotor.Libs.JS_Label
        Me.JS_Label57 = New Cyvotor.Libs.JS_Label
        Me.JS_Label58 = New Cyvotor.Libs.JS_Label
        Me.txtRemarks = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label59 = New Cyvotor.Libs.JS_Label
        Me.cldSignerDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label60 = New Cyvotor.Libs.JS_Label
        Me.JS_Label61 = New Cyvotor.Libs.JS_Label
        Me.cldBeginDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label62 = New Cyvotor.Libs.JS_Label
        Me.txtJobTitleName = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label63 = New Cyvotor.Libs.JS_Label
        Me.cldDecisionDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label64 = New Cyvotor.Libs.JS_Label
        Me.btnIDJ = New Cyvotor.Libs.JS_Button
        Me.txtDecisionNo = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label65 = New Cyvotor.Libs.JS_Label
        Me.JS_GroupBox6 = New Cyvotor.Libs.JS_GroupBox
        Me.cmbBankID = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label54 = New Cyvotor.Libs.JS_Label
        Me.txtBankHolder = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label53 = New Cyvotor.Libs.JS_Label
        Me.txtBankNo = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label52 = New Cyvotor.Libs.JS_Label
        Me.chkIsPaidBank = New Cyvotor.Libs.JS_CheckBox
        Me.chkIsEmailPayslip = New Cyvotor.Libs.JS_CheckBox
        Me.tabOther = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel16 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.JS_GroupBox5 = New Cyvotor.Libs.JS_GroupBox
        Me.txtP_Weakness = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label50 = New Cyvotor.Libs.JS_Label
        Me.txtP_Strength = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label51 = New Cyvotor.Libs.JS_Label
        Me.txtP_Hobbies = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label49 = New Cyvotor.Libs.JS_Label
        Me.txtP_Goal = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label48 = New Cyvotor.Libs.JS_Label
        Me.JS_GroupBox4 = New Cyvotor.Libs.JS_GroupBox
        Me.cmbP_Blood = New Cyvotor.Libs.JS_ComboEx
        Me.txtHealthRemarks = New Cyvotor.Libs.JS_TextBox
        Me.nudP_Weight = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label47 = New Cyvotor.Libs.JS_Label
        Me.nudP_Height = New Cyvotor.Libs.JS_NumericUpDown
        Me.JS_Label41 = New Cyvotor.Libs.JS_Label
        Me.JS_Label45 = New Cyvotor.Libs.JS_Label
        Me.JS_Label46 = New Cyvotor.Libs.JS_Label
        Me.JS_GroupBox3 = New Cyvotor.Libs.JS_GroupBox
        Me.cmbInsurPeriodID = New Cyvotor.Libs.JS_ComboEx
        Me.cldInsurSocialDate = New Cyvotor.Libs.JS_Date
        Me.JS_Label44 = New Cyvotor.Libs.JS_Label
        Me.JS_Label42 = New Cyvotor.Libs.JS_Label
        Me.txtInsurSocialNo = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label43 = New Cyvotor.Libs.JS_Label
        Me.JS_GroupBox2 = New Cyvotor.Libs.JS_GroupBox
        Me.cmbP_ProvinceID2 = New Cyvotor.Libs.JS_ComboEx
        Me.cmbP_DistrictID2 = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label38 = New Cyvotor.Libs.JS_Label
        Me.JS_Label39 = New Cyvotor.Libs.JS_Label
        Me.txtP_Address2 = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label40 = New Cyvotor.Libs.JS_Label
        Me.JS_GroupBox1 = New Cyvotor.Libs.JS_GroupBox
        Me.cmbP_ProvinceID1 = New Cyvotor.Libs.JS_ComboEx
        Me.cmbP_DistrictID1 = New Cyvotor.Libs.JS_ComboEx
        Me.JS_Label37 = New Cyvotor.Libs.JS_Label
        Me.JS_Label36 = New Cyvotor.Libs.JS_Label
        Me.txtP_Address1 = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label35 = New Cyvotor.Libs.JS_Label
        Me.tabInfo = New DevComponents.DotNetBar.SuperTabItem
        Me.tabEmployee = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dgvList = New Cyvotor.Libs.JS_GridX
        Me.tabList = New DevComponents.DotNetBar.SuperTabItem
        Me.lblEmployeeName = New DevComponents.DotNetBar.LabelItem
        Me.txtEmpRowID = New DevComponents.DotNetBar.LabelItem
        Me.mnuPic = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSavePic = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDelPic = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuZoom = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.SuperTabControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl3.SuspendLayout()
        Me.SuperTabControlPanel9.SuspendLayout()
        CType(Me.dgvContract, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel15.SuspendLayout()
        CType(Me.dgvFile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel19.SuspendLayout()
        CType(Me.dgvVL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel14.SuspendLayout()
        CType(Me.dgvExp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel13.SuspendLayout()
        CType(Me.dgvJob, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel12.SuspendLayout()
        CType(Me.dgvDegree, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel20.SuspendLayout()
        CType(Me.dgvPause, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel21.SuspendLayout()
        CType(Me.dgvAccid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel18.SuspendLayout()
        CType(Me.dgvBHYT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel10.SuspendLayout()
        CType(Me.dgvFamily, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel6.SuspendLayout()
        CType(Me.dgvPIT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel5.SuspendLayout()
        CType(Me.dgvInsur, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel4.SuspendLayout()
        CType(Me.dgvIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel11.SuspendLayout()
        CType(Me.dgvSalary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SuperTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl2.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.JS_Panel2.SuspendLayout()
        Me.JS_Panel1.SuspendLayout()
        CType(Me.picPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel17.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.JS_GroupBox8.SuspendLayout()
        Me.JS_GroupBox7.SuspendLayout()
        Me.JS_GroupBox6.SuspendLayout()
        Me.SuperTabControlPanel16.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.JS_GroupBox5.SuspendLayout()
        Me.JS_GroupBox4.SuspendLayout()
        CType(Me.nudP_Weight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudP_Height, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_GroupBox3.SuspendLayout()
        Me.JS_GroupBox2.SuspendLayout()
        Me.JS_GroupBox1.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuPic.SuspendLayout()
        Me.SuspendLayout()
        'JS_ActionBarEmp
        Me.JS_ActionBarEmp.AddEnable = True
        Me.JS_ActionBarEmp.AddImage = CType(resources.GetObject("JS_ActionBarEmp.AddImage"), System.Drawing.Image)
        Me.JS_ActionBarEmp.AddText = "&Thêm"
        Me.JS_ActionBarEmp.AddVisible = True
        Me.JS_ActionBarEmp.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBarEmp.BarVisible = True
        Me.JS_ActionBarEmp.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_ActionBarEmp.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_ActionBarEmp.CanAdd = False
        Me.JS_ActionBarEmp.CanAP = False
        Me.JS_ActionBarEmp.CanCL = False
        Me.JS_ActionBarEmp.CanDel = False
        Me.JS_ActionBarEmp.CanEdit = False
        Me.JS_ActionBarEmp.CanLK = False
        Me.JS_ActionBarEmp.CanOP = False
        Me.JS_ActionBarEmp.CanPrt = False
        Me.JS_ActionBarEmp.CanRL = False
        Me.JS_ActionBarEmp.CanUL = False
        Me.JS_ActionBarEmp.CloseEnable = True
        Me.JS_ActionBarEmp.CloseText = "Đó&ng"
        Me.JS_ActionBarEmp.CloseVisible = True
        Me.JS_ActionBarEmp.DelEnable = True
        Me.JS_ActionBarEmp.DelText = "&Xóa"
        Me.JS_ActionBarEmp.DelVisible = True
        Me.JS_ActionBarEmp.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_ActionBarEmp.EditEnable = True
        Me.JS_ActionBarEmp.EditText = "&Sửa"
        Me.JS_ActionBarEmp.EditVisible = True
        Me.JS_ActionBarEmp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBarEmp.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBarEmp.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBarEmp.iPri = CType(0, Byte)
        Me.JS_ActionBarEmp.IsLockControl = True
        Me.JS_ActionBarEmp.IsPrintBar = False
        Me.JS_ActionBarEmp.Location = New System.Drawing.Point(3, 701)
        Me.JS_ActionBarEmp.Name = "JS_ActionBarEmp"
        Me.JS_ActionBarEmp.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBarEmp.PrintAutoExpandOnClick = False
        Me.JS_ActionBarEmp.PrintEnable = True
        Me.JS_ActionBarEmp.PrintText = "&In"
        Me.JS_ActionBarEmp.PrintVisible = True
        Me.JS_ActionBarEmp.SaveEnable = True
        Me.JS_ActionBarEmp.SaveText = "&Lưu"
        Me.JS_ActionBarEmp.SaveVisible = True
        Me.JS_ActionBarEmp.Size = New System.Drawing.Size(1346, 26)
        Me.JS_ActionBarEmp.Status = CType(3, Byte)
        Me.JS_ActionBarEmp.TabIndex = 2
        Me.JS_ActionBarEmp.UndoEnable = True
        Me.JS_ActionBarEmp.UndoText = "&Khôi Phục"
        Me.JS_ActionBarEmp.UndoVisible = True
        Me.JS_ActionBarEmp.Value = CType(0, Byte)
        'Label1
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Location = New System.Drawing.Point(3, 696)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1346, 5)
        Me.Label1.TabIndex = 1
        'SuperTabControl1
        Me.SuperTabControl1.ControlBox.CloseBox.Name = ""
        Me.SuperTabControl1.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl1.ControlBox.Name = ""
        Me.SuperTabControl1.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl1.ControlBox.MenuBox, Me.SuperTabControl1.ControlBox.CloseBox})
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel2)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel1)
        Me.SuperTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControl1.ItemPadding.Left = 5
        Me.SuperTabControl1.Location = New System.Drawing.Point(3, 3)
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.ReorderTabsEnabled = True
        Me.SuperTabControl1.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl1.SelectedTabIndex = 1
        Me.SuperTabControl1.Size = New System.Drawing.Size(1346, 693)
        Me.SuperTabControl1.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl1.TabIndex = 0
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabList, Me.tabEmployee, Me.lblEmployeeName, Me.txtEmpRowID})
        SuperTabLinearGradientColorTable1.AdaptiveGradient = False
        SuperTabColorTable1.Background = SuperTabLinearGradientColorTable1
        Me.SuperTabControl1.TabStripColor = SuperTabColorTable1
        Me.SuperTabControl1.TabStyle = CType(6, DevComponents.DotNetBar.eSuperTabStyle)
        Me.SuperTabControl1.Text = "SuperTabControl1"
        'SuperTabControlPanel2
        Me.SuperTabControlPanel2.Controls.Add(Me.Panel2)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(1346, 670)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.tabEmployee
        'Panel2
        Me.Panel2.Controls.Add(Me.SuperTabControl3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.SuperTabControl2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1346, 670)
        Me.Panel2.TabIndex = 0
        'SuperTabControl3
        Me.SuperTabControl3.ControlBox.CloseBox.Name = ""
        Me.SuperTabControl3.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl3.ControlBox.Name = ""
        Me.SuperTabControl3.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl3.ControlBox.MenuBox, Me.SuperTabControl3.ControlBox.CloseBox})
        Me.SuperTabControl3.Controls.Add(Me.SuperTabControlPanel9)
        Me.SuperTabControl3.Controls.Add(Me.SuperTabControlPanel15)
        Me.SuperTabControl3.Controls.Add(Me.SuperTabControlPanel19)
        Me.SuperTabControl3.Controls.Add(Me.SuperTabControlPanel14)
        Me.SuperTabControl3.Controls.Add(Me.SuperTabControlPanel13)
        Me.SuperTabControl3.Controls.Add(Me.SuperTabControlPanel12)
        Me.SuperTabControl3.Controls.Add(Me.SuperTabControlPanel20)
        Me.SuperTabControl3.Controls.Add(Me.SuperTabControlPanel21)
        Me.SuperTabControl3.Controls.Add(Me.SuperTabControlPanel18)
        Me.SuperTabControl3.Controls.Add(Me.SuperTabControlPanel10)
        Me.SuperTabControl3.Controls.Add(Me.SuperTabControlPanel6)
        Me.SuperTabControl3.Controls.Add(Me.SuperTabControlPanel5)
        Me.SuperTabControl3.Controls.Add(Me.SuperTabControlPanel4)
        Me.SuperTabControl3.Controls.Add(Me.SuperTabControlPanel11)
        Me.SuperTabControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControl3.Location = New System.Drawing.Point(0, 305)
        Me.SuperTabControl3.Name = "SuperTabControl3"
        Me.SuperTabControl3.ReorderTabsEnabled = True
        Me.SuperTabControl3.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl3.SelectedTabIndex = 0
        Me.SuperTabControl3.Size = New System.Drawing.Size(1346, 365)
        Me.SuperTabControl3.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl3.TabIndex = 1
        Me.SuperTabControl3.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabContract, Me.tabSalary, Me.tabIncome, Me.tabInsur, Me.tabPIT, Me.tabDegree, Me.tabJob, Me.tabExperience, Me.tabFamily, Me.tabBHYT, Me.tabAccid, Me.tabVacation, Me.tabPause, Me.tabFile})
        Me.SuperTabControl3.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.SuperTabControl3.Text = "SuperTabControl3"
        'SuperTabControlPanel9
        Me.SuperTabControlPanel9.Controls.Add(Me.dgvContract)
        Me.SuperTabControlPanel9.Controls.Add(Me.Label5)
        Me.SuperTabControlPanel9.Controls.Add(Me.JS_ActionBarContract)
        Me.SuperTabControlPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel9.Location = New System.Drawing.Point(0, 23)
        Me.SuperTabControlPanel9.Name = "SuperTabControlPanel9"
        Me.SuperTabControlPanel9.Size = New System.Drawing.Size(1346, 342)
        Me.SuperTabControlPanel9.TabIndex = 1
        Me.SuperTabControlPanel9.TabItem = Me.tabContract
        'dgvContract
        Me.dgvContract.AllowUserToAddRows = False
        Me.dgvContract.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Linen
        Me.dgvContract.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvContract.AutoColumnsName = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvContract.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvContract.ControlAutoShow = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvContract.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvContract.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvContract.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.None
        Me.dgvContract.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvContract.IsFindAuto = True
        Me.dgvContract.IsHideZero = False
        Me.dgvContract.IsMenu = True
        Me.dgvContract.IsShow = False
        Me.dgvContract.IsUsedID = False
        Me.dgvContract.Location = New System.Drawing.Point(0, 31)
        Me.dgvContract.LockedEdit = False
        Me.dgvContract.Name = "dgvContract"
        Me.dgvContract.ShowRowNumber = True
        Me.dgvContract.Size = New System.Drawing.Size(1346, 311)
        Me.dgvContract.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvContract.TabIndex = 6
        'Label5
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label5.Location = New System.Drawing.Point(0, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(1346, 5)
        Me.Label5.TabIndex = 5
        'JS_ActionBarContract
        Me.JS_ActionBarContract.AddEnable = True
        Me.JS_ActionBarContract.AddImage = CType(resources.GetObject("JS_ActionBarContract.AddImage"), System.Drawing.Image)
        Me.JS_ActionBarContract.AddText = "&Thêm"
        Me.JS_ActionBarContract.AddVisible = True
        Me.JS_ActionBarContract.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBarContract.BarVisible = False
        Me.JS_ActionBarContract.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_ActionBarContract.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_ActionBarContract.CanAdd = False
        Me.JS_ActionBarContract.CanAP = False
        Me.JS_ActionBarContract.CanCL = False
        Me.JS_ActionBarContract.CanDel = False
        Me.JS_ActionBarContract.CanEdit = False
        Me.JS_ActionBarContract.CanLK = False
        Me.JS_ActionBarContract.CanOP = False
        Me.JS_ActionBarContract.CanPrt = False
        Me.JS_ActionBarContract.CanRL = False
        Me.JS_ActionBarContract.CanUL = False
        Me.JS_ActionBarContract.CloseEnable = True
        Me.JS_ActionBarContract.CloseText = "Đó&ng"
        Me.JS_ActionBarContract.CloseVisible = False
        Me.JS_ActionBarContract.DelEnable = True
        Me.JS_ActionBarContract.DelText = "&Xóa"
        Me.JS_ActionBarContract.DelVisible = True
        Me.JS_ActionBarContract.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBarContract.EditEnable = True
        Me.JS_ActionBarContract.EditText = "&Sửa"
        Me.JS_ActionBarContract.EditVisible = True
        Me.JS_ActionBarContract.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBarContract.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBarContract.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBarContract.iPri = CType(0, Byte)
        Me.JS_ActionBarContract.IsLockControl = True
        Me.JS_ActionBarContract.IsPrintBar = False
        Me.JS_ActionBarContract.Location = New System.Drawing.Point(0, 0)
        Me.JS_ActionBarContract.Name = "JS_ActionBarContract"
        Me.JS_ActionBarContract.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBarContract.PrintAutoExpandOnClick = False
        Me.JS_ActionBarContract.PrintEnable = True
        Me.JS_ActionBarContract.PrintText = "&In"
        Me.JS_ActionBarContract.PrintVisible = True
        Me.JS_ActionBarContract.SaveEnable = True
        Me.JS_ActionBarContract.SaveText = "&Lưu"
        Me.JS_ActionBarContract.SaveVisible = False
        Me.JS_ActionBarContract.Size = New System.Drawing.Size(1346, 26)
        Me.JS_ActionBarContract.Status = CType(1, Byte)
        Me.JS_ActionBarContract.TabIndex = 4
        Me.JS_ActionBarContract.UndoEnable = True
        Me.JS_ActionBarContract.UndoText = "&Khôi Phục"
        Me.JS_ActionBarContract.UndoVisible = False
        Me.JS_ActionBarContract.Value = CType(0, Byte)
        'tabContract
        Me.tabContract.AttachedControl = Me.SuperTabControlPanel9
        Me.tabContract.GlobalItem = False
        Me.tabContract.Name = "tabContract"
        Me.tabContract.Text = "Hợp đồng"
        'SuperTabControlPanel15
        Me.SuperTabControlPanel15.Controls.Add(Me.dgvFile)
        Me.SuperTabControlPanel15.Controls.Add(Me.Label9)
        Me.SuperTabControlPanel15.Controls.Add(Me.JS_ActionBarFile)
        Me.SuperTabControlPanel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel15.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel15.Name = "SuperTabControlPanel15"
        Me.SuperTabControlPanel15.Size = New System.Drawing.Size(1346, 365)
        Me.SuperTabControlPanel15.TabIndex = 0
        Me.SuperTabControlPanel15.TabItem = Me.tabFile
        'dgvFile
        Me.dgvFile.AllowUserToAddRows = False
        Me.dgvFile.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Linen
        Me.dgvFile.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvFile.AutoColumnsName = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFile.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvFile.ControlAutoShow = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFile.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFile.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.None
        Me.dgvFile.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvFile.IsFindAuto = True
        Me.dgvFile.IsHideZero = False
        Me.dgvFile.IsMenu = True
        Me.dgvFile.IsShow = False
        Me.dgvFile.IsUsedID = False
        Me.dgvFile.Location = New System.Drawing.Point(0, 31)
        Me.dgvFile.LockedEdit = False
        Me.dgvFile.Name = "dgvFile"
        Me.dgvFile.ShowRowNumber = True
        Me.dgvFile.Size = New System.Drawing.Size(1346, 334)
        Me.dgvFile.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvFile.TabIndex = 6
        'Label9
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label9.Location = New System.Drawing.Point(0, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(1346, 5)
        Me.Label9.TabIndex = 5
        'JS_ActionBarFile
        Me.JS_ActionBarFile.AddEnable = True
        Me.JS_ActionBarFile.AddImage = CType(resources.GetObject("JS_ActionBarFile.AddImage"), System.Drawing.Image)
        Me.JS_ActionBarFile.AddText = "&Thêm"
        Me.JS_ActionBarFile.AddVisible = True
        Me.JS_ActionBarFile.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBarFile.BarVisible = False
        Me.JS_ActionBarFile.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_ActionBarFile.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_ActionBarFile.CanAdd = False
        Me.JS_ActionBarFile.CanAP = False
        Me.JS_ActionBarFile.CanCL = False
        Me.JS_ActionBarFile.CanDel = False
        Me.JS_ActionBarFile.CanEdit = False
        Me.JS_ActionBarFile.CanLK = False
        Me.JS_ActionBarFile.CanOP = False
        Me.JS_ActionBarFile.CanPrt = False
        Me.JS_ActionBarFile.CanRL = False
        Me.JS_ActionBarFile.CanUL = False
        Me.JS_ActionBarFile.CloseEnable = True
        Me.JS_ActionBarFile.CloseText = "Đó&ng"
        Me.JS_ActionBarFile.CloseVisible = False
        Me.JS_ActionBarFile.DelEnable = True
        Me.JS_ActionBarFile.DelText = "&Xóa"
        Me.JS_ActionBarFile.DelVisible = True
        Me.JS_ActionBarFile.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBarFile.EditEnable = True
        Me.JS_ActionBarFile.EditText = "&Xem"
        Me.JS_ActionBarFile.EditVisible = True
        Me.JS_ActionBarFile.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBarFile.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBarFile.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBarFile.iPri = CType(0, Byte)
        Me.JS_ActionBarFile.IsLockControl = True
        Me.JS_ActionBarFile.IsPrintBar = False
        Me.JS_ActionBarFile.Location = New System.Drawing.Point(0, 0)
        Me.JS_ActionBarFile.Name = "JS_ActionBarFile"
        Me.JS_ActionBarFile.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBarFile.PrintAutoExpandOnClick = False
        Me.JS_ActionBarFile.PrintEnable = True
        Me.JS_ActionBarFile.PrintText = "&In"
        Me.JS_ActionBarFile.PrintVisible = False
        Me.JS_ActionBarFile.SaveEnable = True
        Me.JS_ActionBarFile.SaveText = "&Lưu"
        Me.JS_ActionBarFile.SaveVisible = False
        Me.JS_ActionBarFile.Size = New System.Drawing.Size(1346, 26)
        Me.JS_ActionBarFile.Status = CType(1, Byte)
        Me.JS_ActionBarFile.TabIndex = 4
        Me.JS_ActionBarFile.UndoEnable = True
        Me.JS_ActionBarFile.UndoText = "&Khôi Phục"
        Me.JS_ActionBarFile.UndoVisible = False
        Me.JS_ActionBarFile.Value = CType(0, Byte)
        'tabFile
        Me.tabFile.AttachedControl = Me.SuperTabControlPanel15
        Me.tabFile.GlobalItem = False
        Me.tabFile.Name = "tabFile"
        Me.tabFile.Text = "Hồ sơ đính kèm"
        'SuperTabControlPanel19
        Me.SuperTabControlPanel19.Controls.Add(Me.dgvVL)
        Me.SuperTabControlPanel19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel19.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel19.Name = "SuperTabControlPanel19"
        Me.SuperTabControlPanel19.Size = New System.Drawing.Size(1346, 365)
        Me.SuperTabControlPanel19.TabIndex = 0
        Me.SuperTabControlPanel19.TabItem = Me.tabVacation
        'dgvVL
        Me.dgvVL.AllowUserToAddRows = False
        Me.dgvVL.AllowUserToDeleteRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Linen
        Me.dgvVL.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvVL.AutoColumnsName = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvVL.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvVL.ControlAutoShow = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvVL.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgvVL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvVL.EnabledTop = True
        Me.dgvVL.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.None
        Me.dgvVL.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvVL.IsFindAuto = True
        Me.dgvVL.IsHideZero = False
        Me.dgvVL.IsMenu = True
        Me.dgvVL.IsSearchBarEnable = True
        Me.dgvVL.IsShow = False
        Me.dgvVL.IsUseAdvMenu = False
        Me.dgvVL.IsUsedID = False
        Me.dgvVL.IsUseSearchBar = False
        Me.dgvVL.IsUseSummaryBar = True
        Me.dgvVL.Location = New System.Drawing.Point(0, 0)
        Me.dgvVL.LockedEdit = False
        Me.dgvVL.Name = "dgvVL"
        Me.dgvVL.ShowRowNumber = True
        Me.dgvVL.Size = New System.Drawing.Size(1346, 365)
        Me.dgvVL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvVL.SQLException = ""
        Me.dgvVL.SQLNoRow = ""
        Me.dgvVL.SQLOrder = ""
        Me.dgvVL.SQLResult = ""
        Me.dgvVL.SQLSelect = ""
        Me.dgvVL.SQLWhere = ""
        Me.dgvVL.TabIndex = 1
        'tabVacation
        Me.tabVacation.AttachedControl = Me.SuperTabControlPanel19
        Me.tabVacation.GlobalItem = False
        Me.tabVacation.Name = "tabVacation"
        Me.tabVacation.Text = "Nghỉ phép"
        'SuperTabControlPanel14
        Me.SuperTabControlPanel14.Controls.Add(Me.dgvExp)
        Me.SuperTabControlPanel14.Controls.Add(Me.Label7)
        Me.SuperTabControlPanel14.Controls.Add(Me.JS_ActionBarExp)
        Me.SuperTabControlPanel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel14.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel14.Name = "SuperTabControlPanel14"
        Me.SuperTabControlPanel14.Size = New System.Drawing.Size(1346, 365)
        Me.SuperTabControlPanel14.TabIndex = 0
        Me.SuperTabControlPanel14.TabItem = Me.tabExperience
        'dgvExp
        Me.dgvExp.AllowUserToAddRows = False
        Me.dgvExp.AllowUserToDeleteRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Linen
        Me.dgvExp.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvExp.AutoColumnsName = True
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvExp.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvExp.ControlAutoShow = True
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvExp.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgvExp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvExp.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.None
        Me.dgvExp.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvExp.IsFindAuto = True
        Me.dgvExp.IsHideZero = False
        Me.dgvExp.IsMenu = True
        Me.dgvExp.IsShow = False
        Me.dgvExp.IsUsedID = False
        Me.dgvExp.Location = New System.Drawing.Point(0, 31)
        Me.dgvExp.LockedEdit = False
        Me.dgvExp.Name = "dgvExp"
        Me.dgvExp.ShowRowNumber = True
        Me.dgvExp.Size = New System.Drawing.Size(1346, 334)
        Me.dgvExp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvExp.TabIndex = 6
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
        Me.InitializeComponentPart8()
    End Sub
End Class
