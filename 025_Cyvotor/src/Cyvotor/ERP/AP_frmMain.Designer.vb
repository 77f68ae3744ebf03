Namespace Cyvotor.ERP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AP_frmMain
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AP_frmMain))
        Me.barStatus = New DevComponents.DotNetBar.Bar
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem
        Me.prgWait = New DevComponents.DotNetBar.CircularProgressItem
        Me.lblStatus = New DevComponents.DotNetBar.LabelItem
        Me.lblSum = New DevComponents.DotNetBar.LabelItem
        Me.btnCalc = New DevComponents.DotNetBar.ButtonItem
        Me.btnUserID = New DevComponents.DotNetBar.ButtonItem
        Me.btnBranchID = New DevComponents.DotNetBar.ButtonItem
        Me.btnData = New DevComponents.DotNetBar.ButtonItem
        Me.btnClient = New DevComponents.DotNetBar.ButtonItem
        Me.DockPanel1 = New Cyvotor.Dock.DockPanel
        Me.barMenu = New DevComponents.DotNetBar.Bar
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnERP = New DevComponents.DotNetBar.ButtonItem
        Me.btnPass = New DevComponents.DotNetBar.ButtonItem
        Me.btnDataMaint = New DevComponents.DotNetBar.ButtonItem
        Me.btnRPT = New DevComponents.DotNetBar.ButtonItem
        Me.btnHelp = New DevComponents.DotNetBar.ButtonItem
        Me.btnRestart = New DevComponents.DotNetBar.ButtonItem
        Me.btnQuit = New DevComponents.DotNetBar.ButtonItem
        CType(Me.barStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barStatus
        '
        Me.barStatus.AccessibleDescription = "Status Bar"
        Me.barStatus.AccessibleName = "DotNetBar Bar"
        Me.barStatus.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.barStatus.BarType = DevComponents.DotNetBar.eBarType.StatusBar
        Me.barStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barStatus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.barStatus.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem1, Me.prgWait, Me.lblStatus, Me.lblSum, Me.btnCalc, Me.btnUserID, Me.btnBranchID, Me.btnData, Me.btnClient})
        Me.barStatus.ItemSpacing = 3
        Me.barStatus.Location = New System.Drawing.Point(0, 612)
        Me.barStatus.Name = "barStatus"
        Me.barStatus.RoundCorners = False
        Me.barStatus.Size = New System.Drawing.Size(1157, 34)
        Me.barStatus.Stretch = True
        Me.barStatus.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.barStatus.TabIndex = 1
        Me.barStatus.TabStop = False
        '
        'LabelItem1
        '
        Me.LabelItem1.Image = Global.My.Resources.Resources.Next1
        Me.LabelItem1.Name = "LabelItem1"
        '
        'prgWait
        '
        Me.prgWait.BeginGroup = True
        Me.prgWait.Diameter = 22
        Me.prgWait.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.prgWait.Name = "prgWait"
        Me.prgWait.ProgressColor = System.Drawing.Color.Red
        Me.prgWait.TextVisible = False
        Me.prgWait.Visible = False
        '
        'lblStatus
        '
        Me.lblStatus.BeginGroup = True
        Me.lblStatus.Name = "lblStatus"
        '
        'lblSum
        '
        Me.lblSum.BeginGroup = True
        Me.lblSum.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Center
        Me.lblSum.Name = "lblSum"
        Me.lblSum.Stretch = True
        Me.lblSum.TextAlignment = System.Drawing.StringAlignment.Far
        Me.lblSum.Width = 100
        '
        'btnCalc
        '
        Me.btnCalc.BeginGroup = True
        Me.btnCalc.Image = Global.My.Resources.Resources.Calculator
        Me.btnCalc.Name = "btnCalc"
        Me.btnCalc.Text = "Máy tính"
        Me.btnCalc.Tooltip = "Phím tắt: F7"
        '
        'btnUserID
        '
        Me.btnUserID.BeginGroup = True
        Me.btnUserID.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnUserID.Image = Global.My.Resources.Resources.User
        Me.btnUserID.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Center
        Me.btnUserID.Name = "btnUserID"
        Me.btnUserID.Text = "ADMIN"
        '
        'btnBranchID
        '
        Me.btnBranchID.BeginGroup = True
        Me.btnBranchID.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnBranchID.Image = Global.My.Resources.Resources.Svr
        Me.btnBranchID.Name = "btnBranchID"
        Me.btnBranchID.Text = "JS"
        '
        'btnData
        '
        Me.btnData.BeginGroup = True
        Me.btnData.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnData.Image = Global.My.Resources.Resources.ssmsee_10002
        Me.btnData.Name = "btnData"
        Me.btnData.Text = "DATA"
        '
        'btnClient
        '
        Me.btnClient.BeginGroup = True
        Me.btnClient.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnClient.Image = Global.My.Resources.Resources.Computer16
        Me.btnClient.Name = "btnClient"
        Me.btnClient.Text = "Client"
        '
        'DockPanel1
        '
        Me.DockPanel1.ActiveAutoHideContent = Nothing
        Me.DockPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.DockPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DockPanel1.Location = New System.Drawing.Point(0, 26)
        Me.DockPanel1.Name = "DockPanel1"
        Me.DockPanel1.Size = New System.Drawing.Size(1157, 0)
        Me.DockPanel1.TabIndex = 5
        '
        'barMenu
        '
        Me.barMenu.AntiAlias = True
        Me.barMenu.BarType = DevComponents.DotNetBar.eBarType.StatusBar
        Me.barMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.barMenu.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.barMenu.Images = Me.ImageList1
        Me.barMenu.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnERP})
        Me.barMenu.ItemSpacing = 5
        Me.barMenu.Location = New System.Drawing.Point(0, 0)
        Me.barMenu.Name = "barMenu"
        Me.barMenu.Size = New System.Drawing.Size(1157, 26)
        Me.barMenu.Stretch = True
        Me.barMenu.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.barMenu.TabIndex = 9
        Me.barMenu.TabStop = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "AD")
        Me.ImageList1.Images.SetKeyName(1, "CF")
        Me.ImageList1.Images.SetKeyName(2, "CB")
        Me.ImageList1.Images.SetKeyName(3, "HR")
        Me.ImageList1.Images.SetKeyName(4, "HT")
        Me.ImageList1.Images.SetKeyName(5, "HP")
        Me.ImageList1.Images.SetKeyName(6, "HI")
        Me.ImageList1.Images.SetKeyName(7, "UT")
        Me.ImageList1.Images.SetKeyName(8, "LB")
        Me.ImageList1.Images.SetKeyName(9, "BS")
        Me.ImageList1.Images.SetKeyName(10, "PI")
        Me.ImageList1.Images.SetKeyName(11, "SI")
        Me.ImageList1.Images.SetKeyName(12, "CB")
        Me.ImageList1.Images.SetKeyName(13, "FA")
        Me.ImageList1.Images.SetKeyName(14, "OM")
        Me.ImageList1.Images.SetKeyName(15, "GJ")
        Me.ImageList1.Images.SetKeyName(16, "IV")
        Me.ImageList1.Images.SetKeyName(17, "PM")
        Me.ImageList1.Images.SetKeyName(18, "RM")
        Me.ImageList1.Images.SetKeyName(19, "DM")
        Me.ImageList1.Images.SetKeyName(20, "TX")
        Me.ImageList1.Images.SetKeyName(21, "MZ")
        Me.ImageList1.Images.SetKeyName(22, "FM")
        Me.ImageList1.Images.SetKeyName(23, "SC")
        Me.ImageList1.Images.SetKeyName(24, "QC")
        '
        'btnERP
        '
        Me.btnERP.AutoExpandOnClick = True
        Me.btnERP.BeginGroup = True
        Me.btnERP.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnERP.Name = "btnERP"
        Me.btnERP.Shape = New DevComponents.DotNetBar.EllipticalShapeDescriptor
        Me.btnERP.ShowSubItems = False
        Me.btnERP.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnPass, Me.btnDataMaint, Me.btnRPT, Me.btnHelp, Me.btnRestart, Me.btnQuit})
        Me.btnERP.Text = "ERP"
        '
        'btnPass
        '
        Me.btnPass.Image = Global.My.Resources.Resources.Locker16
        Me.btnPass.Name = "btnPass"
        Me.btnPass.Text = "Đổi mật khẩu"
        '
        'btnDataMaint
        '
        Me.btnDataMaint.Image = Global.My.Resources.Resources.ssmsee_10002
        Me.btnDataMaint.Name = "btnDataMaint"
        Me.btnDataMaint.Text = "Bảo trì dữ liệu"
        '
        'btnRPT
        '
        Me.btnRPT.Image = Global.My.Resources.Resources.KPI
        Me.btnRPT.Name = "btnRPT"
        Me.btnRPT.Text = "Quản lý mẫu báo cáo"
        '
        'btnHelp
        '
        Me.btnHelp.BeginGroup = True
        Me.btnHelp.Image = Global.My.Resources.Resources.Question
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F1)
        Me.btnHelp.Text = "Trợ giúp"
        '
        'btnRestart
        '
        Me.btnRestart.Image = Global.My.Resources.Resources.Key16
        Me.btnRestart.Name = "btnRestart"
        Me.btnRestart.Text = "Đăng nhập lại"
        '
        'btnQuit
        '
        Me.btnQuit.BeginGroup = True
        Me.btnQuit.Image = Global.My.Resources.Resources.Del
        Me.btnQuit.Name = "btnQuit"
        Me.btnQuit.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.AltE)
        Me.btnQuit.Text = "Thoát"
        '
        'AP_frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1157, 646)
        Me.Controls.Add(Me.DockPanel1)
        Me.Controls.Add(Me.barStatus)
        Me.Controls.Add(Me.barMenu)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "AP_frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WELVOTRO.ERP - HỆ THỐNG PHẦN MỀM QUẢN LÝ DOANH NGHIỆP"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.barStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents barStatus As DevComponents.DotNetBar.Bar
    Friend WithEvents btnUserID As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnData As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnBranchID As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents DockPanel1 As Cyvotor.Dock.DockPanel
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lblStatus As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lblSum As DevComponents.DotNetBar.LabelItem
    Friend WithEvents btnClient As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents barMenu As DevComponents.DotNetBar.Bar
    Friend WithEvents btnERP As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPass As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnHelp As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnRestart As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnQuit As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnDataMaint As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents prgWait As DevComponents.DotNetBar.CircularProgressItem
    Friend WithEvents btnRPT As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCalc As DevComponents.DotNetBar.ButtonItem

End Class
End Namespace
