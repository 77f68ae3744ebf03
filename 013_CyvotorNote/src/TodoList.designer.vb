<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TodoList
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
        Me.components = New System.ComponentModel.Container()
        Me.SuperTabControl3 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.tvTodoList = New DevComponents.AdvTree.AdvTree()
        Me.NodeConnector1 = New DevComponents.AdvTree.NodeConnector()
        Me.ElementStyle1 = New DevComponents.DotNetBar.ElementStyle()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.MonthCalendarAdv1 = New DevComponents.Editors.DateTimeAdv.MonthCalendarAdv()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.btnClose = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuTreeItem = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuNodeEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNodeDel = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.SuperTabControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl3.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        CType(Me.tvTodoList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.mnuTreeItem.SuspendLayout()
        Me.SuspendLayout()
        '
        'SuperTabControl3
        '
        Me.SuperTabControl3.AutoCloseTabs = False
        Me.SuperTabControl3.CloseButtonOnTabsAlwaysDisplayed = False
        '
        '
        '
        Me.SuperTabControl3.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.SuperTabControl3.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl3.ControlBox.Name = ""
        Me.SuperTabControl3.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl3.ControlBox.MenuBox, Me.SuperTabControl3.ControlBox.CloseBox})
        Me.SuperTabControl3.ControlBox.Visible = False
        Me.SuperTabControl3.Controls.Add(Me.SuperTabControlPanel1)
        Me.SuperTabControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControl3.Location = New System.Drawing.Point(3, 3)
        Me.SuperTabControl3.Name = "SuperTabControl3"
        Me.SuperTabControl3.ReorderTabsEnabled = False
        Me.SuperTabControl3.SelectedTabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl3.SelectedTabIndex = 0
        Me.SuperTabControl3.Size = New System.Drawing.Size(221, 580)
        Me.SuperTabControl3.TabFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.SuperTabControl3.TabIndex = 9
        Me.SuperTabControl3.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.btnClose})
        Me.SuperTabControl3.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.SuperTabControl3.Text = "Nhắc việc"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.AutoScroll = True
        Me.SuperTabControlPanel1.Controls.Add(Me.tvTodoList)
        Me.SuperTabControlPanel1.Controls.Add(Me.Panel4)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 24)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(221, 556)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        '
        'tvTodoList
        '
        Me.tvTodoList.AccessibleRole = System.Windows.Forms.AccessibleRole.Outline
        Me.tvTodoList.AllowDrop = True
        Me.tvTodoList.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.tvTodoList.BackgroundStyle.Class = "TreeBorderKey"
        Me.tvTodoList.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tvTodoList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvTodoList.Location = New System.Drawing.Point(0, 204)
        Me.tvTodoList.Name = "tvTodoList"
        Me.tvTodoList.NodesConnector = Me.NodeConnector1
        Me.tvTodoList.NodeStyle = Me.ElementStyle1
        Me.tvTodoList.PathSeparator = ";"
        Me.tvTodoList.Size = New System.Drawing.Size(221, 352)
        Me.tvTodoList.Styles.Add(Me.ElementStyle1)
        Me.tvTodoList.TabIndex = 1
        Me.tvTodoList.View = DevComponents.AdvTree.eView.Tile
        '
        'NodeConnector1
        '
        Me.NodeConnector1.LineColor = System.Drawing.SystemColors.ControlText
        '
        'ElementStyle1
        '
        Me.ElementStyle1.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ElementStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ElementStyle1.Name = "ElementStyle1"
        Me.ElementStyle1.TextColor = System.Drawing.SystemColors.ControlText
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.MonthCalendarAdv1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(221, 204)
        Me.Panel4.TabIndex = 0
        '
        'MonthCalendarAdv1
        '
        Me.MonthCalendarAdv1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MonthCalendarAdv1.AnnuallyMarkedDates = New Date(-1) {}
        Me.MonthCalendarAdv1.AutoSize = True
        '
        '
        '
        Me.MonthCalendarAdv1.BackgroundStyle.Class = "MonthCalendarAdv"
        Me.MonthCalendarAdv1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.MonthCalendarAdv1.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MonthCalendarAdv1.ContainerControlProcessDialogKey = True
        Me.MonthCalendarAdv1.DaySize = New System.Drawing.Size(30, 20)
        Me.MonthCalendarAdv1.DisplayMonth = New Date(2012, 11, 14, 0, 0, 0, 0)
        Me.MonthCalendarAdv1.Location = New System.Drawing.Point(5, 4)
        Me.MonthCalendarAdv1.MarkedDates = New Date(-1) {}
        Me.MonthCalendarAdv1.MaxDate = New Date(2020, 12, 31, 0, 0, 0, 0)
        Me.MonthCalendarAdv1.MinDate = New Date(2010, 1, 1, 0, 0, 0, 0)
        Me.MonthCalendarAdv1.MonthlyMarkedDates = New Date(-1) {}
        Me.MonthCalendarAdv1.Name = "MonthCalendarAdv1"
        '
        '
        '
        Me.MonthCalendarAdv1.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.MonthCalendarAdv1.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.MonthCalendarAdv1.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.MonthCalendarAdv1.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MonthCalendarAdv1.ShowTodayMarker = False
        Me.MonthCalendarAdv1.Size = New System.Drawing.Size(212, 196)
        Me.MonthCalendarAdv1.TabIndex = 0
        Me.MonthCalendarAdv1.TodayButtonVisible = True
        Me.MonthCalendarAdv1.TwoLetterDayName = False
        Me.MonthCalendarAdv1.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "Nhắc việc"
        '
        'btnClose
        '
        Me.btnClose.BeginGroup = True
        Me.btnClose.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnClose.Image = My.Resources.Resources._63
        Me.btnClose.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Text = "Đó&ng"
        '
        'mnuTreeItem
        '
        Me.mnuTreeItem.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNodeEdit, Me.mnuNodeDel})
        Me.mnuTreeItem.Name = "mnuTreeItem"
        Me.mnuTreeItem.Size = New System.Drawing.Size(95, 48)
        '
        'mnuNodeEdit
        '
        Me.mnuNodeEdit.Name = "mnuNodeEdit"
        Me.mnuNodeEdit.Size = New System.Drawing.Size(94, 22)
        Me.mnuNodeEdit.Text = "Sửa"
        '
        'mnuNodeDel
        '
        Me.mnuNodeDel.Name = "mnuNodeDel"
        Me.mnuNodeDel.Size = New System.Drawing.Size(94, 22)
        Me.mnuNodeDel.Text = "Xóa"
        '
        'TodoList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(227, 586)
        Me.Controls.Add(Me.SuperTabControl3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "TodoList"
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Todo List"
        CType(Me.SuperTabControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl3.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.tvTodoList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.mnuTreeItem.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SuperTabControl3 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tvTodoList As DevComponents.AdvTree.AdvTree
    Friend WithEvents NodeConnector1 As DevComponents.AdvTree.NodeConnector
    Friend WithEvents ElementStyle1 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents MonthCalendarAdv1 As DevComponents.Editors.DateTimeAdv.MonthCalendarAdv
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents mnuTreeItem As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuNodeEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNodeDel As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents btnClose As DevComponents.DotNetBar.ButtonItem

End Class
