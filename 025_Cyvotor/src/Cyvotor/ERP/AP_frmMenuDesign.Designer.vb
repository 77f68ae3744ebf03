Namespace Cyvotor.ERP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AP_frmMenuDesign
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
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.btnAdd = New DevComponents.DotNetBar.ButtonItem()
        Me.btnEdit = New DevComponents.DotNetBar.ButtonItem()
        Me.btnClose = New DevComponents.DotNetBar.ButtonItem()
        Me.tvMenu = New System.Windows.Forms.TreeView()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Bar1
        '
        Me.Bar1.AntiAlias = True
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bar1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnAdd, Me.btnEdit, Me.btnClose})
        Me.Bar1.Location = New System.Drawing.Point(3, 3)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(354, 25)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.Bar1.TabIndex = 0
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "Bar1"
        '
        'btnAdd
        '
        Me.btnAdd.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnAdd.Image = My.Resources.Resources.Add
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Text = "&Thêm"
        '
        'btnEdit
        '
        Me.btnEdit.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnEdit.Image = My.Resources.Resources.Notes2
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Text = "&Sửa"
        '
        'btnClose
        '
        Me.btnClose.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnClose.Image = My.Resources.Resources.Home
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Text = "Đó&ng"
        '
        'tvMenu
        '
        Me.tvMenu.BackColor = System.Drawing.SystemColors.Window
        Me.tvMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvMenu.HideSelection = False
        Me.tvMenu.Location = New System.Drawing.Point(3, 28)
        Me.tvMenu.Name = "tvMenu"
        Me.tvMenu.ShowNodeToolTips = True
        Me.tvMenu.Size = New System.Drawing.Size(354, 429)
        Me.tvMenu.TabIndex = 1
        '
        'AP_frmMenuDesign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 460)
        Me.Controls.Add(Me.tvMenu)
        Me.Controls.Add(Me.Bar1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AP_frmMenuDesign"
        Me.Text = "Thiết kế menu"
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents btnAdd As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnEdit As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnClose As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents tvMenu As System.Windows.Forms.TreeView
End Class
End Namespace
