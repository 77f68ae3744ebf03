<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JS_GridBar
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
        Me.barGrid = New DevComponents.DotNetBar.Bar
        Me.btnAdd = New DevComponents.DotNetBar.ButtonItem
        Me.btnRemove = New DevComponents.DotNetBar.ButtonItem
        Me.btnCopy1 = New DevComponents.DotNetBar.ButtonItem
        Me.btnCopy2 = New DevComponents.DotNetBar.ButtonItem
        Me.btnUp = New DevComponents.DotNetBar.ButtonItem
        Me.btnDown = New DevComponents.DotNetBar.ButtonItem
        CType(Me.barGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barGrid
        '
        Me.barGrid.AccessibleDescription = "Bar1"
        Me.barGrid.AccessibleName = "Bar1"
        Me.barGrid.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.barGrid.AntiAlias = True
        Me.barGrid.Dock = System.Windows.Forms.DockStyle.Right
        Me.barGrid.DockOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.barGrid.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.barGrid.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnAdd, Me.btnRemove, Me.btnCopy1, Me.btnCopy2, Me.btnUp, Me.btnDown})
        Me.barGrid.ItemSpacing = 5
        Me.barGrid.Location = New System.Drawing.Point(1, 1)
        Me.barGrid.Name = "barGrid"
        Me.barGrid.Size = New System.Drawing.Size(28, 457)
        Me.barGrid.Stretch = True
        Me.barGrid.Style = CType(6, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.barGrid.TabIndex = 4
        Me.barGrid.TabStop = False
        Me.barGrid.Text = "Bar1"
        '
        'btnAdd
        '
        Me.btnAdd.Image = Global.Cyvotor.Libs.My.Resources.Resources.Add
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Text = "Tách dòng"
        Me.btnAdd.Tooltip = "Tách dòng"
        '
        'btnRemove
        '
        Me.btnRemove.Image = Global.Cyvotor.Libs.My.Resources.Resources.Del
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Text = "Xóa Dòng"
        Me.btnRemove.Tooltip = "Xóa dòng"
        '
        'btnCopy1
        '
        Me.btnCopy1.Name = "btnCopy1"
        Me.btnCopy1.Symbol = ChrW(&HF105)
        Me.btnCopy1.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCopy1.SymbolSize = 16.0!
        Me.btnCopy1.Text = "Copy"
        Me.btnCopy1.Visible = False
        '
        'btnCopy2
        '
        Me.btnCopy2.Name = "btnCopy2"
        Me.btnCopy2.Symbol = ChrW(&HF101)
        Me.btnCopy2.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCopy2.SymbolSize = 15.0!
        Me.btnCopy2.Text = "Copy All"
        Me.btnCopy2.Visible = False
        '
        'btnUp
        '
        Me.btnUp.BeginGroup = True
        Me.btnUp.Image = Global.Cyvotor.Libs.My.Resources.Resources.Up
        Me.btnUp.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Symbol = ChrW(&HF0D8)
        Me.btnUp.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnUp.SymbolSize = 15.0!
        Me.btnUp.Text = "Di chuyển lên trên"
        Me.btnUp.Tooltip = "Di chuyển dòng lên trên"
        '
        'btnDown
        '
        Me.btnDown.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Symbol = ChrW(&HF0DD)
        Me.btnDown.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnDown.SymbolSize = 15.0!
        Me.btnDown.Text = "Dời xuống"
        Me.btnDown.Tooltip = "Dời dòng xuống dưới"
        '
        'JS_GridBar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.barGrid)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "JS_GridBar"
        Me.Padding = New System.Windows.Forms.Padding(1)
        Me.Size = New System.Drawing.Size(30, 459)
        CType(Me.barGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents barGrid As DevComponents.DotNetBar.Bar
    Friend WithEvents btnAdd As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnRemove As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnDown As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnUp As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCopy1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCopy2 As DevComponents.DotNetBar.ButtonItem

End Class
