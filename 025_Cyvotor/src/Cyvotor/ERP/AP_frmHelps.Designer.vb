Namespace Cyvotor.ERP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AP_frmHelps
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AP_frmHelps))
        Me.ExpandablePanel1 = New DevComponents.DotNetBar.ExpandablePanel()
        Me.tvMenu = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.NavigationBar1 = New DevComponents.DotNetBar.NavigationBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.btnIE = New DevComponents.DotNetBar.ButtonItem()
        Me.lblUrl = New DevComponents.DotNetBar.LabelItem()
        Me.btnBack = New DevComponents.DotNetBar.ButtonItem()
        Me.btnNext = New DevComponents.DotNetBar.ButtonItem()
        Me.btnDown = New DevComponents.DotNetBar.ButtonItem()
        Me.btnClose = New DevComponents.DotNetBar.ButtonItem()
        Me.ExpandablePanel2 = New DevComponents.DotNetBar.ExpandablePanel()
        Me.tvHelp = New System.Windows.Forms.TreeView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ExpandablePanel1.SuspendLayout()
        CType(Me.NavigationBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ExpandablePanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ExpandablePanel1
        '
        Me.ExpandablePanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.ExpandablePanel1.CollapseDirection = DevComponents.DotNetBar.eCollapseDirection.RightToLeft
        Me.ExpandablePanel1.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ExpandablePanel1.Controls.Add(Me.tvMenu)
        Me.ExpandablePanel1.Controls.Add(Me.NavigationBar1)
        Me.ExpandablePanel1.DisabledBackColor = System.Drawing.Color.Empty
        Me.ExpandablePanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ExpandablePanel1.HideControlsWhenCollapsed = True
        Me.ExpandablePanel1.Location = New System.Drawing.Point(3, 3)
        Me.ExpandablePanel1.Name = "ExpandablePanel1"
        Me.ExpandablePanel1.Size = New System.Drawing.Size(310, 724)
        Me.ExpandablePanel1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandablePanel1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ExpandablePanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExpandablePanel1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.ExpandablePanel1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpandablePanel1.Style.GradientAngle = 90
        Me.ExpandablePanel1.TabIndex = 0
        Me.ExpandablePanel1.TitleHeight = 24
        Me.ExpandablePanel1.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandablePanel1.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ExpandablePanel1.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.ExpandablePanel1.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandablePanel1.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.ExpandablePanel1.TitleStyle.GradientAngle = 90
        Me.ExpandablePanel1.TitleText = "Danh sách tính năng"
        '
        'tvMenu
        '
        Me.tvMenu.BackColor = System.Drawing.SystemColors.Window
        Me.tvMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvMenu.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.tvMenu.ImageIndex = 0
        Me.tvMenu.ImageList = Me.ImageList1
        Me.tvMenu.Location = New System.Drawing.Point(0, 24)
        Me.tvMenu.Name = "tvMenu"
        Me.tvMenu.SelectedImageIndex = 2
        Me.tvMenu.ShowNodeToolTips = True
        Me.tvMenu.Size = New System.Drawing.Size(310, 660)
        Me.tvMenu.TabIndex = 5
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Add")
        Me.ImageList1.Images.SetKeyName(1, "Help")
        Me.ImageList1.Images.SetKeyName(2, "Select")
        '
        'NavigationBar1
        '
        '
        '
        '
        Me.NavigationBar1.BackgroundStyle.BackColor1.Color = System.Drawing.SystemColors.Control
        Me.NavigationBar1.BackgroundStyle.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.NavigationBar1.BackgroundStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.NavigationBar1.ConfigureAddRemoveVisible = False
        Me.NavigationBar1.ConfigureItemVisible = False
        Me.NavigationBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.NavigationBar1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.NavigationBar1.ItemPaddingBottom = 2
        Me.NavigationBar1.ItemPaddingTop = 2
        Me.NavigationBar1.Location = New System.Drawing.Point(0, 684)
        Me.NavigationBar1.Name = "NavigationBar1"
        Me.NavigationBar1.Size = New System.Drawing.Size(310, 40)
        Me.NavigationBar1.SplitterVisible = True
        Me.NavigationBar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.NavigationBar1.TabIndex = 4
        Me.NavigationBar1.Text = "Module"
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(313, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(5, 724)
        Me.Label1.TabIndex = 1
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(318, 30)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 22)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.Size = New System.Drawing.Size(714, 697)
        Me.WebBrowser1.TabIndex = 2
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "AD")
        Me.ImageList2.Images.SetKeyName(1, "CF")
        Me.ImageList2.Images.SetKeyName(2, "CB")
        Me.ImageList2.Images.SetKeyName(3, "HR")
        Me.ImageList2.Images.SetKeyName(4, "HT")
        Me.ImageList2.Images.SetKeyName(5, "HP")
        Me.ImageList2.Images.SetKeyName(6, "HI")
        Me.ImageList2.Images.SetKeyName(7, "UT")
        Me.ImageList2.Images.SetKeyName(8, "LB")
        Me.ImageList2.Images.SetKeyName(9, "KPI")
        Me.ImageList2.Images.SetKeyName(10, "PI")
        Me.ImageList2.Images.SetKeyName(11, "SI")
        Me.ImageList2.Images.SetKeyName(12, "CB")
        Me.ImageList2.Images.SetKeyName(13, "FA")
        Me.ImageList2.Images.SetKeyName(14, "OM")
        Me.ImageList2.Images.SetKeyName(15, "GJ")
        Me.ImageList2.Images.SetKeyName(16, "IV")
        Me.ImageList2.Images.SetKeyName(17, "PM")
        Me.ImageList2.Images.SetKeyName(18, "RM")
        Me.ImageList2.Images.SetKeyName(19, "DM")
        Me.ImageList2.Images.SetKeyName(20, "TX")
        Me.ImageList2.Images.SetKeyName(21, "MZ")
        Me.ImageList2.Images.SetKeyName(22, "FM")
        '
        'Bar1
        '
        Me.Bar1.AntiAlias = True
        Me.Bar1.BarType = DevComponents.DotNetBar.eBarType.ToolBar
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bar1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnIE, Me.lblUrl, Me.btnBack, Me.btnNext, Me.btnDown, Me.btnClose})
        Me.Bar1.Location = New System.Drawing.Point(318, 3)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(714, 27)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.Bar1.TabIndex = 3
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "Bar1"
        '
        'btnIE
        '
        Me.btnIE.Name = "btnIE"
        Me.btnIE.Symbol = ChrW(&HF0AC)
        Me.btnIE.SymbolColor = System.Drawing.Color.Orange
        Me.btnIE.SymbolSize = 14.0!
        Me.btnIE.Tooltip = "Xem bằng trình duyệt web (IE, Chrome, Firefox,...)"
        '
        'lblUrl
        '
        Me.lblUrl.Height = 20
        Me.lblUrl.Name = "lblUrl"
        Me.lblUrl.Stretch = True
        Me.lblUrl.SymbolSize = 14.0!
        '
        'btnBack
        '
        Me.btnBack.Image = Global.My.Resources.Resources.Back
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Text = "Back"
        Me.btnBack.Tooltip = "Quay lại trang trước"
        '
        'btnNext
        '
        Me.btnNext.Image = Global.My.Resources.Resources.Next1
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Text = "Next"
        Me.btnNext.Tooltip = "Đến trang sau vừa xem"
        '
        'btnDown
        '
        Me.btnDown.Image = Global.My.Resources.Resources.Save
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Text = "Download"
        Me.btnDown.Tooltip = "Download file hướng dẫn (pdf)"
        '
        'btnClose
        '
        Me.btnClose.Image = Global.My.Resources.Resources.Home
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Text = "Đó&ng"
        Me.btnClose.Tooltip = "Đóng/Thoát"
        '
        'ExpandablePanel2
        '
        Me.ExpandablePanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.ExpandablePanel2.CollapseDirection = DevComponents.DotNetBar.eCollapseDirection.LeftToRight
        Me.ExpandablePanel2.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ExpandablePanel2.Controls.Add(Me.tvHelp)
        Me.ExpandablePanel2.DisabledBackColor = System.Drawing.Color.Empty
        Me.ExpandablePanel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.ExpandablePanel2.HideControlsWhenCollapsed = True
        Me.ExpandablePanel2.Location = New System.Drawing.Point(1037, 3)
        Me.ExpandablePanel2.Name = "ExpandablePanel2"
        Me.ExpandablePanel2.Size = New System.Drawing.Size(310, 724)
        Me.ExpandablePanel2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandablePanel2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ExpandablePanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExpandablePanel2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.ExpandablePanel2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpandablePanel2.Style.GradientAngle = 90
        Me.ExpandablePanel2.TabIndex = 4
        Me.ExpandablePanel2.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel2.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ExpandablePanel2.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ExpandablePanel2.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.ExpandablePanel2.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandablePanel2.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.ExpandablePanel2.TitleStyle.GradientAngle = 90
        Me.ExpandablePanel2.TitleText = "HƯỚNG DẪN CHUNG"
        '
        'tvHelp
        '
        Me.tvHelp.BackColor = System.Drawing.SystemColors.Window
        Me.tvHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvHelp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.tvHelp.ImageIndex = 0
        Me.tvHelp.ImageList = Me.ImageList1
        Me.tvHelp.Location = New System.Drawing.Point(0, 26)
        Me.tvHelp.Name = "tvHelp"
        Me.tvHelp.SelectedImageIndex = 2
        Me.tvHelp.ShowNodeToolTips = True
        Me.tvHelp.Size = New System.Drawing.Size(310, 698)
        Me.tvHelp.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label2.Location = New System.Drawing.Point(1032, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(5, 724)
        Me.Label2.TabIndex = 5
        '
        'AP_frmHelps
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1350, 730)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.Bar1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ExpandablePanel2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ExpandablePanel1)
        Me.KeyPreview = True
        Me.Name = "AP_frmHelps"
        Me.Text = "Hướng dẫn sử dụng"
        Me.ExpandablePanel1.ResumeLayout(False)
        CType(Me.NavigationBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExpandablePanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ExpandablePanel1 As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents NavigationBar1 As DevComponents.DotNetBar.NavigationBar
    Friend WithEvents tvMenu As System.Windows.Forms.TreeView
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents lblUrl As DevComponents.DotNetBar.LabelItem
    Friend WithEvents btnIE As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnClose As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ExpandablePanel2 As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents tvHelp As System.Windows.Forms.TreeView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnBack As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnNext As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnDown As DevComponents.DotNetBar.ButtonItem
End Class
End Namespace
