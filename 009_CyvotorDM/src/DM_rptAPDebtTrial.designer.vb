<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DM_rptAPDebtTrial
    Inherits Global.Cyvotor.Libs.JS_Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DM_rptAPDebtTrial))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.JS_iData1 = New Cyvotor.Libs.JS_iData()
        Me.CF_ObjectList1 = New Cyvotor.ALL.CF_ObjectList()
        Me.CF_AccountSelect1 = New Cyvotor.ALL.CF_AccountSelect()
        Me.AP_BranchSelect1 = New Cyvotor.ALL.AP_BranchSelect()
        Me.pnlOpt = New Cyvotor.Libs.JS_Panel()
        Me.txtInvNo = New Cyvotor.Libs.JS_TextBox()
        Me.chkIsInvNo = New Cyvotor.Libs.JS_CheckBox()
        Me.txtDebtID = New Cyvotor.Libs.JS_TextBox()
        Me.chkIsDebt = New Cyvotor.Libs.JS_CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.AP_PeriodDate1 = New Cyvotor.ALL.AP_PeriodDate()
        Me.Panel1.SuspendLayout()
        Me.pnlOpt.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.JS_ActionBar1)
        Me.Panel1.Controls.Add(Me.JS_iData1)
        Me.Panel1.Controls.Add(Me.CF_ObjectList1)
        Me.Panel1.Controls.Add(Me.CF_AccountSelect1)
        Me.Panel1.Controls.Add(Me.AP_BranchSelect1)
        Me.Panel1.Controls.Add(Me.pnlOpt)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.AP_PeriodDate1)
        Me.Panel1.Location = New System.Drawing.Point(59, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(500, 486)
        Me.Panel1.TabIndex = 0
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddEnable = True
        Me.JS_ActionBar1.AddImage = CType(resources.GetObject("JS_ActionBar1.AddImage"), System.Drawing.Image)
        Me.JS_ActionBar1.AddText = "&Thêm"
        Me.JS_ActionBar1.AddVisible = False
        Me.JS_ActionBar1.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBar1.BarVisible = False
        Me.JS_ActionBar1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_ActionBar1.BorderLine = System.Windows.Forms.ButtonBorderStyle.[Solid]
        Me.JS_ActionBar1.CanAdd = False
        Me.JS_ActionBar1.CanAP = False
        Me.JS_ActionBar1.CanCL = False
        Me.JS_ActionBar1.CanDel = False
        Me.JS_ActionBar1.CanEdit = False
        Me.JS_ActionBar1.CanLK = False
        Me.JS_ActionBar1.CanOP = False
        Me.JS_ActionBar1.CanPrt = False
        Me.JS_ActionBar1.CanRL = False
        Me.JS_ActionBar1.CanUL = False
        Me.JS_ActionBar1.CloseEnable = True
        Me.JS_ActionBar1.CloseText = "Đó&ng"
        Me.JS_ActionBar1.CloseVisible = True
        Me.JS_ActionBar1.DelEnable = True
        Me.JS_ActionBar1.DelText = "&Xóa"
        Me.JS_ActionBar1.DelVisible = False
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = False
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = True
        Me.JS_ActionBar1.Location = New System.Drawing.Point(0, 351)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = True
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = False
        Me.JS_ActionBar1.Size = New System.Drawing.Size(500, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 6
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'JS_iData1
        '
        Me.JS_iData1.BackColor = System.Drawing.Color.Transparent
        Me.JS_iData1.BorderColor = System.Drawing.Color.Teal
        Me.JS_iData1.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.JS_iData1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_iData1.Enable1 = "True"
        Me.JS_iData1.Enable2 = "True"
        Me.JS_iData1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_iData1.Location = New System.Drawing.Point(0, 301)
        Me.JS_iData1.Name = "JS_iData1"
        Me.JS_iData1.Size = New System.Drawing.Size(500, 50)
        Me.JS_iData1.TabIndex = 5
        Me.JS_iData1.Text1 = "Quản trị"
        Me.JS_iData1.Text2 = "Tài chính"
        Me.JS_iData1.TextTitle = "Lớp dữ liệu"
        Me.JS_iData1.Value = 0
        '
        'CF_ObjectList1
        '
        Me.CF_ObjectList1.BackColor = System.Drawing.Color.Transparent
        Me.CF_ObjectList1.BorderColor = System.Drawing.Color.SteelBlue
        Me.CF_ObjectList1.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.CF_ObjectList1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CF_ObjectList1.Enable1 = "True"
        Me.CF_ObjectList1.Enable2 = "True"
        Me.CF_ObjectList1.Enable3 = "True"
        Me.CF_ObjectList1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_ObjectList1.Location = New System.Drawing.Point(0, 226)
        Me.CF_ObjectList1.Name = "CF_ObjectList1"
        Me.CF_ObjectList1.Size = New System.Drawing.Size(500, 75)
        Me.CF_ObjectList1.TabIndex = 4
        Me.CF_ObjectList1.Text1 = "Tất cả đối tượng"
        Me.CF_ObjectList1.Text2 = "Mã nhóm ký tự (*):"
        Me.CF_ObjectList1.Text3 = "Mã đối tượng"
        Me.CF_ObjectList1.TextTitle = "Đối tượng"
        Me.CF_ObjectList1.Value = CType(1, Byte)
        '
        'CF_AccountSelect1
        '
        Me.CF_AccountSelect1.AccountID = ""
        Me.CF_AccountSelect1.BackColor = System.Drawing.Color.Transparent
        Me.CF_AccountSelect1.BorderColor = System.Drawing.Color.SteelBlue
        Me.CF_AccountSelect1.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.CF_AccountSelect1.CFID = "AccountID"
        Me.CF_AccountSelect1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CF_AccountSelect1.Enable1 = "True"
        Me.CF_AccountSelect1.Enable2 = "True"
        Me.CF_AccountSelect1.Enable3 = "True"
        Me.CF_AccountSelect1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_AccountSelect1.iAllow = CType(1, Byte)
        Me.CF_AccountSelect1.Location = New System.Drawing.Point(0, 151)
        Me.CF_AccountSelect1.Name = "CF_AccountSelect1"
        Me.CF_AccountSelect1.SessionID = "C241CAAA-CD37-4E61-B062-3CD400E6F183"
        Me.CF_AccountSelect1.Size = New System.Drawing.Size(500, 75)
        Me.CF_AccountSelect1.SQLFillter = ""
        Me.CF_AccountSelect1.TabIndex = 3
        Me.CF_AccountSelect1.Text1 = "Tất cả tài khoản:"
        Me.CF_AccountSelect1.Text2 = "Mã nhóm ký tự (*):"
        Me.CF_AccountSelect1.Text3 = "Mã tài khoản:"
        Me.CF_AccountSelect1.TextTitle = "Tài khoản công nợ"
        Me.CF_AccountSelect1.Value = CType(1, Byte)
        '
        'AP_BranchSelect1
        '
        Me.AP_BranchSelect1.BackColor = System.Drawing.Color.Transparent
        Me.AP_BranchSelect1.BorderColor = System.Drawing.Color.SteelBlue
        Me.AP_BranchSelect1.BorderLine = System.Windows.Forms.ButtonBorderStyle.None
        Me.AP_BranchSelect1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_BranchSelect1.Enable1 = "True"
        Me.AP_BranchSelect1.Enable2 = "True"
        Me.AP_BranchSelect1.Enable3 = "True"
        Me.AP_BranchSelect1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AP_BranchSelect1.iAllow = CType(1, Byte)
        Me.AP_BranchSelect1.Location = New System.Drawing.Point(0, 76)
        Me.AP_BranchSelect1.Name = "AP_BranchSelect1"
        Me.AP_BranchSelect1.SessionID = "C5831025-47FB-4A8B-B3A8-A300C22896DC"
        Me.AP_BranchSelect1.Size = New System.Drawing.Size(500, 75)
        Me.AP_BranchSelect1.TabIndex = 2
        Me.AP_BranchSelect1.Text1 = "Tất cả chi nhánh"
        Me.AP_BranchSelect1.Text2 = "Mã nhóm ký tự (*):"
        Me.AP_BranchSelect1.Text3 = "Mã chi nhánh:"
        Me.AP_BranchSelect1.TextTitle = "Chi nhánh"
        Me.AP_BranchSelect1.Value = CType(1, Byte)
        '
        'pnlOpt
        '
        Me.pnlOpt.BorderColor = System.Drawing.Color.SteelBlue
        Me.pnlOpt.BorderStyle = System.Windows.Forms.ButtonBorderStyle.[Solid]
        Me.pnlOpt.Controls.Add(Me.txtInvNo)
        Me.pnlOpt.Controls.Add(Me.chkIsInvNo)
        Me.pnlOpt.Controls.Add(Me.txtDebtID)
        Me.pnlOpt.Controls.Add(Me.chkIsDebt)
        Me.pnlOpt.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlOpt.Location = New System.Drawing.Point(0, 41)
        Me.pnlOpt.Name = "pnlOpt"
        Me.pnlOpt.Size = New System.Drawing.Size(500, 35)
        Me.pnlOpt.TabIndex = 1
        Me.pnlOpt.Value = 0
        '
        'txtInvNo
        '
        Me.txtInvNo.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtInvNo.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvNo.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtInvNo.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvNo.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvNo.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtInvNo.Border.Class = "TextBoxBorder"
        Me.txtInvNo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtInvNo.Enabled = False
        Me.txtInvNo.FocusHighlightEnabled = True
        Me.txtInvNo.IsASCII = False
        Me.txtInvNo.Location = New System.Drawing.Point(398, 8)
        Me.txtInvNo.LockedEdit = False
        Me.txtInvNo.Name = "txtInvNo"
        Me.txtInvNo.PreventEnterBeep = True
        Me.txtInvNo.Size = New System.Drawing.Size(89, 20)
        Me.txtInvNo.TabIndex = 3
        '
        'chkIsInvNo
        '
        Me.chkIsInvNo.AutoSize = True
        Me.chkIsInvNo.Location = New System.Drawing.Point(310, 9)
        Me.chkIsInvNo.LockedEdit = False
        Me.chkIsInvNo.Name = "chkIsInvNo"
        Me.chkIsInvNo.Size = New System.Drawing.Size(82, 18)
        Me.chkIsInvNo.TabIndex = 2
        Me.chkIsInvNo.TabStop = False
        Me.chkIsInvNo.Text = "Số hóa đơn"
        Me.chkIsInvNo.UseVisualStyleBackColor = True
        '
        'txtDebtID
        '
        Me.txtDebtID.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtDebtID.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDebtID.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtDebtID.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDebtID.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDebtID.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDebtID.Border.Class = "TextBoxBorder"
        Me.txtDebtID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDebtID.Enabled = False
        Me.txtDebtID.FocusHighlightEnabled = True
        Me.txtDebtID.IsASCII = False
        Me.txtDebtID.Location = New System.Drawing.Point(144, 8)
        Me.txtDebtID.LockedEdit = False
        Me.txtDebtID.Name = "txtDebtID"
        Me.txtDebtID.PreventEnterBeep = True
        Me.txtDebtID.Size = New System.Drawing.Size(89, 20)
        Me.txtDebtID.TabIndex = 1
        '
        'chkIsDebt
        '
        Me.chkIsDebt.AutoSize = True
        Me.chkIsDebt.Location = New System.Drawing.Point(12, 9)
        Me.chkIsDebt.LockedEdit = False
        Me.chkIsDebt.Name = "chkIsDebt"
        Me.chkIsDebt.Size = New System.Drawing.Size(132, 18)
        Me.chkIsDebt.TabIndex = 0
        Me.chkIsDebt.TabStop = False
        Me.chkIsDebt.Text = "Số chứng từ công nợ:"
        Me.chkIsDebt.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(500, 5)
        Me.Label1.TabIndex = 8
        '
        'AP_PeriodDate1
        '
        Me.AP_PeriodDate1.BackColor = System.Drawing.Color.Transparent
        Me.AP_PeriodDate1.BorderColor = System.Drawing.Color.SteelBlue
        Me.AP_PeriodDate1.BorderLine = System.Windows.Forms.ButtonBorderStyle.[Solid]
        Me.AP_PeriodDate1.Date1 = New Date(2012, 12, 6, 0, 0, 0, 0)
        Me.AP_PeriodDate1.Date1Enabled = True
        Me.AP_PeriodDate1.Date2 = New Date(2012, 12, 6, 0, 0, 0, 0)
        Me.AP_PeriodDate1.Date2Enabled = True
        Me.AP_PeriodDate1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_PeriodDate1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AP_PeriodDate1.IsHRM = False
        Me.AP_PeriodDate1.IsRange = False
        Me.AP_PeriodDate1.Location = New System.Drawing.Point(0, 0)
        Me.AP_PeriodDate1.Name = "AP_PeriodDate1"
        Me.AP_PeriodDate1.PeriodEnabled = True
        Me.AP_PeriodDate1.PeriodTitle = "Kỳ kế toán:"
        Me.AP_PeriodDate1.Size = New System.Drawing.Size(500, 36)
        Me.AP_PeriodDate1.TabIndex = 0
        Me.AP_PeriodDate1.Value = CType(0, Byte)
        '
        'DM_rptAPDebtTrial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(619, 506)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "DM_rptAPDebtTrial"
        Me.Text = "Tình trạng chứng từ công nợ"
        Me.Panel1.ResumeLayout(False)
        Me.pnlOpt.ResumeLayout(False)
        Me.pnlOpt.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents AP_PeriodDate1 As Cyvotor.ALL.AP_PeriodDate
    Friend WithEvents AP_BranchSelect1 As Cyvotor.ALL.AP_BranchSelect
    Friend WithEvents CF_AccountSelect1 As Cyvotor.ALL.CF_AccountSelect
    Friend WithEvents JS_iData1 As Cyvotor.Libs.JS_iData
    Friend WithEvents CF_ObjectList1 As Cyvotor.ALL.CF_ObjectList
    Friend WithEvents pnlOpt As Cyvotor.Libs.JS_Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkIsDebt As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents txtDebtID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtInvNo As Cyvotor.Libs.JS_TextBox
    Friend WithEvents chkIsInvNo As Cyvotor.Libs.JS_CheckBox
End Class
