<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JS_ActionBar
    Inherits Cyvotor.Libs.JS_UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.btnAdd = New Cyvotor.Libs.JS_ButtonItem()
        Me.btnEdit = New Cyvotor.Libs.JS_ButtonItem()
        Me.btnDel = New Cyvotor.Libs.JS_ButtonItem()
        Me.btnUndo = New Cyvotor.Libs.JS_ButtonItem()
        Me.lblMsg = New DevComponents.DotNetBar.LabelItem()
        Me.btnSave = New Cyvotor.Libs.JS_ButtonItem()
        Me.btnPrint = New Cyvotor.Libs.JS_ButtonItem()
        Me.btnClose = New Cyvotor.Libs.JS_ButtonItem()
        Me.btnFisrt = New Cyvotor.Libs.JS_ButtonItem()
        Me.btnBack = New Cyvotor.Libs.JS_ButtonItem()
        Me.txtCount = New DevComponents.DotNetBar.TextBoxItem()
        Me.lblCount = New DevComponents.DotNetBar.LabelItem()
        Me.btnNext = New Cyvotor.Libs.JS_ButtonItem()
        Me.btnLast = New Cyvotor.Libs.JS_ButtonItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Bar1
        '
        Me.Bar1.AlwaysDisplayKeyAccelerators = True
        Me.Bar1.AntiAlias = True
        Me.Bar1.BackColor = System.Drawing.Color.Transparent
        Me.Bar1.CanMove = False
        Me.Bar1.CanReorderTabs = False
        Me.Bar1.CanUndock = False
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bar1.DockTabStripHeight = 24
        Me.Bar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnAdd, Me.btnEdit, Me.btnDel, Me.btnUndo, Me.lblMsg, Me.btnSave, Me.btnPrint, Me.btnClose, Me.btnFisrt, Me.btnBack, Me.txtCount, Me.lblCount, Me.btnNext, Me.btnLast})
        Me.Bar1.ItemSpacing = 3
        Me.Bar1.Location = New System.Drawing.Point(1, 1)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.RoundCorners = False
        Me.Bar1.SaveLayoutChanges = False
        Me.Bar1.Size = New System.Drawing.Size(773, 25)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = CType(6, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.Bar1.TabIndex = 0
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "Bar1"
        '
        'btnAdd
        '
        Me.btnAdd.BeginGroup = True
        Me.btnAdd.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnAdd.Image = My.Resources.Resources.Add
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlT)
        Me.btnAdd.Tag2 = Nothing
        Me.btnAdd.Text = "&Thêm"
        Me.btnAdd.Tooltip = "Phím tắt: Ctrl+T hoặc Alt+T"
        '
        'btnEdit
        '
        Me.btnEdit.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnEdit.Image = My.Resources.Resources.Ok
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlE)
        Me.btnEdit.Tag2 = Nothing
        Me.btnEdit.Text = "&Sửa"
        Me.btnEdit.Tooltip = "Phím tắt: Alt+S hoặc Ctrl+E"
        '
        'btnDel
        '
        Me.btnDel.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnDel.Image = My.Resources.Resources.Del
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlShiftD)
        Me.btnDel.Tag2 = Nothing
        Me.btnDel.Text = "&Xóa"
        Me.btnDel.Tooltip = "Phím tắt: Alt+X hoặc Ctrl+Shift+D"
        '
        'btnUndo
        '
        Me.btnUndo.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnUndo.Image = My.Resources.Resources.Back
        Me.btnUndo.Name = "btnUndo"
        Me.btnUndo.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlK)
        Me.btnUndo.Tag2 = Nothing
        Me.btnUndo.Text = "&Khôi Phục"
        Me.btnUndo.Tooltip = "Phím tắt: Alt+K hoặc Ctrl+K"
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.Transparent
        Me.lblMsg.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Red
        Me.lblMsg.Name = "lblMsg"
        '
        'btnSave
        '
        Me.btnSave.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSave.Image = My.Resources.Resources.Save
        Me.btnSave.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlL)
        Me.btnSave.Tag2 = Nothing
        Me.btnSave.Text = "&Lưu"
        Me.btnSave.Tooltip = "Phím tắt: Ctrl+L hoặc Alt+L"
        '
        'btnPrint
        '
        Me.btnPrint.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnPrint.Image = My.Resources.Resources.Print2
        Me.btnPrint.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlI)
        Me.btnPrint.Tag2 = Nothing
        Me.btnPrint.Text = "Xem/&In"
        Me.btnPrint.Tooltip = "Phím tắt: Ctrl+I hoặc Alt+I"
        '
        'btnClose
        '
        Me.btnClose.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnClose.Image = My.Resources.Resources.Home
        Me.btnClose.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Tag2 = Nothing
        Me.btnClose.Text = "Đó&ng"
        Me.btnClose.Tooltip = "Phím tắt: Esc hoặc Alt+N"
        '
        'btnFisrt
        '
        Me.btnFisrt.BeginGroup = True
        Me.btnFisrt.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnFisrt.Image = My.Resources.Resources.First
        Me.btnFisrt.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.btnFisrt.Name = "btnFisrt"
        Me.btnFisrt.Tag2 = Nothing
        '
        'btnBack
        '
        Me.btnBack.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnBack.Image = My.Resources.Resources.Previous
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Tag2 = Nothing
        '
        'txtCount
        '
        Me.txtCount.Name = "txtCount"
        Me.txtCount.Text = "{0}"
        Me.txtCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCount.TextBoxWidth = 60
        Me.txtCount.WatermarkColor = System.Drawing.SystemColors.GrayText
        '
        'lblCount
        '
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Text = "of {0}"
        '
        'btnNext
        '
        Me.btnNext.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnNext.Image = My.Resources.Resources.Next1
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Tag2 = Nothing
        '
        'btnLast
        '
        Me.btnLast.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnLast.Image = My.Resources.Resources.Last
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Tag2 = Nothing
        '
        'JS_ActionBar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Bar1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.Name = "JS_ActionBar"
        Me.Padding = New System.Windows.Forms.Padding(1)
        Me.Size = New System.Drawing.Size(775, 26)
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents btnFisrt As Cyvotor.Libs.JS_ButtonItem
    Friend WithEvents btnBack As Cyvotor.Libs.JS_ButtonItem
    Friend WithEvents txtCount As DevComponents.DotNetBar.TextBoxItem
    Friend WithEvents lblCount As DevComponents.DotNetBar.LabelItem
    Friend WithEvents btnNext As Cyvotor.Libs.JS_ButtonItem
    Friend WithEvents btnLast As Cyvotor.Libs.JS_ButtonItem
    Friend WithEvents btnAdd As Cyvotor.Libs.JS_ButtonItem
    Friend WithEvents btnEdit As Cyvotor.Libs.JS_ButtonItem
    Friend WithEvents btnDel As Cyvotor.Libs.JS_ButtonItem
    Friend WithEvents btnUndo As Cyvotor.Libs.JS_ButtonItem
    Friend WithEvents btnSave As Cyvotor.Libs.JS_ButtonItem
    Friend WithEvents btnPrint As Cyvotor.Libs.JS_ButtonItem
    Friend WithEvents btnClose As Cyvotor.Libs.JS_ButtonItem
    Friend WithEvents lblMsg As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
