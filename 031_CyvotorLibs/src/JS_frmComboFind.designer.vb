Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar.Rendering
Imports DevComponents.DotNetBar
Imports Cyvotor.Dock

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JS_frmComboFind
    Inherits JS_Form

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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvResult = New Cyvotor.Libs.JS_GridX()
        Me.VT_Label1 = New Cyvotor.Libs.JS_Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.dgvResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvResult
        '
        Me.dgvResult.AllowUserToAddRows = False
        Me.dgvResult.AllowUserToDeleteRows = False
        Me.dgvResult.AllowUserToOrderColumns = True
        Me.dgvResult.AllowUserToResizeColumns = False
        Me.dgvResult.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Linen
        Me.dgvResult.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvResult.AutoColumnsName = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvResult.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvResult.ControlAutoShow = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvResult.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvResult.EnabledTop = True
        Me.dgvResult.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.Selected
        Me.dgvResult.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvResult.IsHideZero = False
        Me.dgvResult.IsMenu = True
        Me.dgvResult.IsShow = False
        Me.dgvResult.IsUsedID = True
        Me.dgvResult.IsUseSearchBar = True
        Me.dgvResult.IsUseSummaryBar = True
        Me.dgvResult.Location = New System.Drawing.Point(0, 0)
        Me.dgvResult.LockedEdit = False
        Me.dgvResult.MultiSelect = False
        Me.dgvResult.Name = "dgvResult"
        Me.dgvResult.ReadOnly = True
        Me.dgvResult.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvResult.Size = New System.Drawing.Size(778, 579)
        Me.dgvResult.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvResult.SQLException = Nothing
        Me.dgvResult.SQLNoRow = Nothing
        Me.dgvResult.SQLOrder = ""
        Me.dgvResult.SQLResult = Nothing
        Me.dgvResult.SQLSelect = Nothing
        Me.dgvResult.SQLWhere = ""
        Me.dgvResult.TabIndex = 0
        '
        'VT_Label1
        '
        Me.VT_Label1.BackColor = System.Drawing.Color.Transparent
        Me.VT_Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.VT_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.VT_Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.VT_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.VT_Label1.GradientRightToLeft = False
        Me.VT_Label1.Location = New System.Drawing.Point(3, 582)
        Me.VT_Label1.Name = "VT_Label1"
        Me.VT_Label1.Size = New System.Drawing.Size(778, 20)
        Me.VT_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.VT_Label1.TabIndex = 1
        Me.VT_Label1.Text = "Dùng Tab để chuyển từ Thanh tìm kiếm xuống Danh sách. Trong danh sách, di chuyển " & _
            "bằng phím mũi tên, chọn mã bằng cách nhấn Enter hoặc DoubleClick"
        Me.VT_Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.VT_Label1.UseGradient = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvResult)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(778, 579)
        Me.Panel1.TabIndex = 0
        '
        'VT_frmSearchBar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(784, 605)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.VT_Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.Name = "VT_frmSearchBar"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TabText = "Tìm kiếm"
        Me.Text = "Tìm kiếm"
        CType(Me.dgvResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvResult As JS_GridX
    Friend WithEvents VT_Label1 As JS_Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
