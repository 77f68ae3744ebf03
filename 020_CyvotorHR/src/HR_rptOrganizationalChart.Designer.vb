<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HR_rptOrganizationalChart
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
        Me.TreeGX1 = New DevComponents.Tree.TreeGX()
        Me.nodCenter = New DevComponents.Tree.Node()
        Me.NodeConnector2 = New DevComponents.Tree.NodeConnector()
        Me.stBranch = New DevComponents.Tree.ElementStyle()
        Me.NodeConnector1 = New DevComponents.Tree.NodeConnector()
        Me.stDepartment = New DevComponents.Tree.ElementStyle()
        Me.stManager = New DevComponents.Tree.ElementStyle()
        Me.stEmployee = New DevComponents.Tree.ElementStyle()
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.lblZoom = New DevComponents.DotNetBar.LabelItem()
        Me.sldZoom = New DevComponents.DotNetBar.SliderItem()
        Me.mnu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuExpand = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCollapse = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.TreeGX1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnu.SuspendLayout()
        Me.SuspendLayout()
        '
        'TreeGX1
        '
        Me.TreeGX1.AllowDrop = True
        Me.TreeGX1.ColorSchemeStyle = DevComponents.Tree.eColorSchemeStyle.Office2007
        Me.TreeGX1.CommandBackColorGradientAngle = 90
        Me.TreeGX1.CommandMouseOverBackColor2SchemePart = DevComponents.Tree.eColorSchemePart.ItemPressedBackground2
        Me.TreeGX1.CommandMouseOverBackColorGradientAngle = 90
        Me.TreeGX1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeGX1.DragDropEnabled = False
        Me.TreeGX1.ExpandLineColorSchemePart = DevComponents.Tree.eColorSchemePart.BarDockedBorder
        Me.TreeGX1.LayoutType = DevComponents.Tree.eNodeLayout.Diagram
        Me.TreeGX1.Location = New System.Drawing.Point(3, 3)
        Me.TreeGX1.MapLayoutFlow = DevComponents.Tree.eMapFlow.TopToBottom
        Me.TreeGX1.Name = "TreeGX1"
        Me.TreeGX1.Nodes.AddRange(New DevComponents.Tree.Node() {Me.nodCenter})
        Me.TreeGX1.NodesConnector = Me.NodeConnector2
        Me.TreeGX1.NodeStyle = Me.stBranch
        Me.TreeGX1.PathSeparator = ";"
        Me.TreeGX1.RootConnector = Me.NodeConnector1
        Me.TreeGX1.Size = New System.Drawing.Size(613, 334)
        Me.TreeGX1.Styles.Add(Me.stBranch)
        Me.TreeGX1.Styles.Add(Me.stDepartment)
        Me.TreeGX1.Styles.Add(Me.stManager)
        Me.TreeGX1.Styles.Add(Me.stEmployee)
        Me.TreeGX1.SuspendPaint = False
        Me.TreeGX1.TabIndex = 0
        '
        'nodCenter
        '
        Me.nodCenter.Expanded = True
        Me.nodCenter.Name = "nodCenter"
        Me.nodCenter.Text = "Welvotro"
        '
        'NodeConnector2
        '
        Me.NodeConnector2.LineWidth = 5
        '
        'stBranch
        '
        Me.stBranch.BackColor = System.Drawing.Color.Teal
        Me.stBranch.BackColor2 = System.Drawing.Color.PowderBlue
        Me.stBranch.BackColorGradientAngle = 90
        Me.stBranch.BorderBottom = DevComponents.Tree.eStyleBorderType.Solid
        Me.stBranch.BorderBottomWidth = 1
        Me.stBranch.BorderColorSchemePart = DevComponents.Tree.eColorSchemePart.BarDockedBorder
        Me.stBranch.BorderLeft = DevComponents.Tree.eStyleBorderType.Solid
        Me.stBranch.BorderLeftWidth = 1
        Me.stBranch.BorderRight = DevComponents.Tree.eStyleBorderType.Solid
        Me.stBranch.BorderRightWidth = 1
        Me.stBranch.BorderTop = DevComponents.Tree.eStyleBorderType.Solid
        Me.stBranch.BorderTopWidth = 1
        Me.stBranch.CornerDiameter = 4
        Me.stBranch.CornerType = DevComponents.Tree.eCornerType.Rounded
        Me.stBranch.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.stBranch.Name = "stBranch"
        Me.stBranch.PaddingBottom = 3
        Me.stBranch.PaddingLeft = 3
        Me.stBranch.PaddingRight = 3
        Me.stBranch.PaddingTop = 3
        Me.stBranch.TextColor = System.Drawing.Color.White
        '
        'NodeConnector1
        '
        Me.NodeConnector1.LineWidth = 5
        '
        'stDepartment
        '
        Me.stDepartment.BackColor = System.Drawing.Color.OrangeRed
        Me.stDepartment.BackColor2 = System.Drawing.Color.Orange
        Me.stDepartment.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.stDepartment.Name = "stDepartment"
        Me.stDepartment.TextColor = System.Drawing.Color.White
        '
        'stManager
        '
        Me.stManager.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.stManager.Name = "stManager"
        Me.stManager.TextColor = System.Drawing.Color.SteelBlue
        '
        'stEmployee
        '
        Me.stEmployee.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.stEmployee.Name = "stEmployee"
        Me.stEmployee.TextColor = System.Drawing.SystemColors.ActiveCaptionText
        '
        'Bar1
        '
        Me.Bar1.AntiAlias = True
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bar1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.lblZoom, Me.sldZoom})
        Me.Bar1.Location = New System.Drawing.Point(3, 337)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(613, 21)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Bar1.TabIndex = 1
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "Bar1"
        '
        'lblZoom
        '
        Me.lblZoom.BeginGroup = True
        Me.lblZoom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblZoom.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.lblZoom.Name = "lblZoom"
        Me.lblZoom.Text = "100%"
        '
        'sldZoom
        '
        Me.sldZoom.AutoCollapseOnClick = False
        Me.sldZoom.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.sldZoom.LabelWidth = 5
        Me.sldZoom.Maximum = 400
        Me.sldZoom.Minimum = 20
        Me.sldZoom.Name = "sldZoom"
        Me.sldZoom.Value = 100
        '
        'mnu
        '
        Me.mnu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExpand, Me.mnuCollapse})
        Me.mnu.Name = "mnu"
        Me.mnu.Size = New System.Drawing.Size(153, 70)
        '
        'mnuExpand
        '
        Me.mnuExpand.Image = My.Resources.Resources.Add
        Me.mnuExpand.Name = "mnuExpand"
        Me.mnuExpand.Size = New System.Drawing.Size(152, 22)
        Me.mnuExpand.Text = "Expand All"
        '
        'mnuCollapse
        '
        Me.mnuCollapse.Image = My.Resources.Resources.Del
        Me.mnuCollapse.Name = "mnuCollapse"
        Me.mnuCollapse.Size = New System.Drawing.Size(152, 22)
        Me.mnuCollapse.Text = "Collapse All"
        '
        'HR_rptOrganizationalChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(619, 361)
        Me.Controls.Add(Me.TreeGX1)
        Me.Controls.Add(Me.Bar1)
        Me.KeyPreview = True
        Me.Name = "HR_rptOrganizationalChart"
        Me.Text = "Sơ đồ tổ chức"
        CType(Me.TreeGX1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TreeGX1 As DevComponents.Tree.TreeGX
    Friend WithEvents NodeConnector2 As DevComponents.Tree.NodeConnector
    Friend WithEvents NodeConnector1 As DevComponents.Tree.NodeConnector
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents sldZoom As DevComponents.DotNetBar.SliderItem
    Friend WithEvents stBranch As DevComponents.Tree.ElementStyle
    Friend WithEvents stDepartment As DevComponents.Tree.ElementStyle
    Friend WithEvents stManager As DevComponents.Tree.ElementStyle
    Friend WithEvents stEmployee As DevComponents.Tree.ElementStyle
    Friend WithEvents nodCenter As DevComponents.Tree.Node
    Friend WithEvents lblZoom As DevComponents.DotNetBar.LabelItem
    Friend WithEvents mnu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuExpand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCollapse As System.Windows.Forms.ToolStripMenuItem
End Class
