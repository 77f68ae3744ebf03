<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FA_frmPrecostAllo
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FA_frmPrecostAllo))
    Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
    Me.dgvList = New Cyvotor.Libs.JS_GridX()
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
    CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TableLayoutPanel1.SuspendLayout()
    Me.SuspendLayout()
    '
    'JS_ActionBar1
    '
    Me.JS_ActionBar1.AddEnable = True
    Me.JS_ActionBar1.AddImage = CType(resources.GetObject("JS_ActionBar1.AddImage"), System.Drawing.Image)
    Me.JS_ActionBar1.AddText = "&Thêm"
    Me.JS_ActionBar1.AddVisible = False
    Me.JS_ActionBar1.BackColor = System.Drawing.Color.Transparent
    Me.JS_ActionBar1.BarVisible = True
    Me.JS_ActionBar1.BorderColor = System.Drawing.Color.SteelBlue
    Me.JS_ActionBar1.BorderLine = System.Windows.Forms.ButtonBorderStyle.Solid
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
    Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.JS_ActionBar1.EditEnable = True
    Me.JS_ActionBar1.EditText = "&Sửa"
    Me.JS_ActionBar1.EditVisible = False
    Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
    Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
    Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
    Me.JS_ActionBar1.iPri = CType(0, Byte)
    Me.JS_ActionBar1.IsLockControl = True
    Me.JS_ActionBar1.IsPrintBar = False
    Me.JS_ActionBar1.Location = New System.Drawing.Point(3, 524)
    Me.JS_ActionBar1.Name = "JS_ActionBar1"
    Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
    Me.JS_ActionBar1.PrintAutoExpandOnClick = False
    Me.JS_ActionBar1.PrintEnable = True
    Me.JS_ActionBar1.PrintText = "Xem/&In"
    Me.JS_ActionBar1.PrintVisible = False
    Me.JS_ActionBar1.SaveEnable = True
    Me.JS_ActionBar1.SaveText = "&Lưu"
    Me.JS_ActionBar1.SaveVisible = False
    Me.JS_ActionBar1.Size = New System.Drawing.Size(828, 26)
    Me.JS_ActionBar1.Status = CType(3, Byte)
    Me.JS_ActionBar1.TabIndex = 0
    Me.JS_ActionBar1.UndoEnable = True
    Me.JS_ActionBar1.UndoText = "&Khôi Phục"
    Me.JS_ActionBar1.UndoVisible = False
    Me.JS_ActionBar1.Value = 0
    '
    'dgvList
    '
    Me.dgvList.AllowUserToAddRows = False
    Me.dgvList.AllowUserToDeleteRows = False
    DataGridViewCellStyle7.BackColor = System.Drawing.Color.Linen
    Me.dgvList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
    Me.dgvList.AutoColumnsName = True
    DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
    DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
    Me.dgvList.ControlAutoShow = True
    DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
    DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.dgvList.DefaultCellStyle = DataGridViewCellStyle9
    Me.dgvList.Dock = System.Windows.Forms.DockStyle.Fill
    Me.dgvList.EnabledTop = True
    Me.dgvList.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveNext
    Me.dgvList.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
    Me.dgvList.IsHideZero = True
    Me.dgvList.IsMenu = True
    Me.dgvList.IsSearchBarEnable = True
    Me.dgvList.IsShow = False
    Me.dgvList.IsUseAdvMenu = False
    Me.dgvList.IsUsedID = False
    Me.dgvList.IsUseSearchBar = True
    Me.dgvList.IsUseSummaryBar = True
    Me.dgvList.Location = New System.Drawing.Point(3, 3)
    Me.dgvList.LockedEdit = False
    Me.dgvList.Name = "dgvList"
    Me.dgvList.ShowRowNumber = True
    Me.dgvList.Size = New System.Drawing.Size(828, 515)
    Me.dgvList.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.dgvList.SQLException = ""
    Me.dgvList.SQLNoRow = ""
    Me.dgvList.SQLOrder = ""
    Me.dgvList.SQLResult = ""
    Me.dgvList.SQLSelect = ""
    Me.dgvList.SQLWhere = ""
    Me.dgvList.TabIndex = 2
    '
    'TableLayoutPanel1
    '
    Me.TableLayoutPanel1.ColumnCount = 1
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel1.Controls.Add(Me.dgvList, 0, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.JS_ActionBar1, 0, 1)
    Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(5, 5)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.RowCount = 2
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(834, 552)
    Me.TableLayoutPanel1.TabIndex = 3
    '
    'FA_frmPrecostAllo
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(844, 562)
    Me.Controls.Add(Me.TableLayoutPanel1)
    Me.KeyPreview = True
    Me.Name = "FA_frmPrecostAllo"
    Me.Padding = New System.Windows.Forms.Padding(5)
    Me.Text = "Precost Allo"
    CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TableLayoutPanel1.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
  Friend WithEvents dgvList As Cyvotor.Libs.JS_GridX
  Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
End Class
