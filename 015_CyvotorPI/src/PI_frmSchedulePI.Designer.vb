<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PI_frmSchedulePI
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.dgvList = New Cyvotor.Libs.JS_GridX
        Me.Label1 = New System.Windows.Forms.Label
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Me.dgvList.AutoColumnsName = True
        Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvList.EnabledTop = True
        Me.dgvList.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.None
        Me.dgvList.IsFindAuto = True
        Me.dgvList.IsMenu = True
        Me.dgvList.IsSearchBarEnable = True
        Me.dgvList.IsUseSearchBar = True
        Me.dgvList.IsUseSummaryBar = False
        Me.dgvList.LockedEdit = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.RowHeadersWidth = 30
        Me.dgvList.ShowRowNumber = True
        Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvList.SQLException = ""
        Me.dgvList.SQLNoRow = ""
        Me.dgvList.SQLOrder = ""
        Me.dgvList.SQLResult = ""
        Me.dgvList.SQLSelect = ""
        Me.dgvList.SQLWhere = ""
        Me.dgvList.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1002, 5)
        Me.Label1.TabIndex = 2
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddVisible = False
        Me.JS_ActionBar1.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBar1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_ActionBar1.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_ActionBar1.CloseText = "Đó&ng"
        Me.JS_ActionBar1.DelVisible = False
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.Size = New System.Drawing.Size(1002, 26)
        Me.JS_ActionBar1.TabIndex = 3
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        '
        'PI_frmSchedulePI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 600)
        Me.Controls.Add(Me.dgvList)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.KeyPreview = True
        Me.Name = "PI_frmSchedulePI"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Schedule PI"
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvList As Cyvotor.Libs.JS_GridX
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
End Class
