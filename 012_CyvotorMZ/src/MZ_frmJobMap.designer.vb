<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MZ_frmJobMap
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MZ_frmJobMap))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.JS_Panel1 = New Cyvotor.Libs.JS_Panel
        Me.tvJob = New DevComponents.AdvTree.AdvTree
        Me.NodeConnector1 = New DevComponents.AdvTree.NodeConnector
        Me.stlParent = New DevComponents.DotNetBar.ElementStyle
        Me.stlChild = New DevComponents.DotNetBar.ElementStyle
        Me.Label1 = New System.Windows.Forms.Label
        Me.JS_Panel2 = New Cyvotor.Libs.JS_Panel
        Me.txtJobName = New Cyvotor.Libs.JS_TextBox
        Me.txtJobIDP = New Cyvotor.Libs.JS_TextBox
        Me.JS_Label1 = New Cyvotor.Libs.JS_Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dgvDetail = New Cyvotor.Libs.JS_Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.JS_Panel1.SuspendLayout()
        CType(Me.tvJob, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.JS_Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JS_Panel1
        '
        Me.JS_Panel1.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel1.Controls.Add(Me.tvJob)
        Me.JS_Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.JS_Panel1.Location = New System.Drawing.Point(3, 3)
        Me.JS_Panel1.Name = "JS_Panel1"
        Me.JS_Panel1.Size = New System.Drawing.Size(375, 355)
        Me.JS_Panel1.TabIndex = 0
        Me.JS_Panel1.Value = 0
        '
        'tvJob
        '
        Me.tvJob.AccessibleRole = System.Windows.Forms.AccessibleRole.Outline
        Me.tvJob.AllowDrop = True
        Me.tvJob.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.tvJob.BackgroundStyle.Class = "TreeBorderKey"
        Me.tvJob.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tvJob.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvJob.Location = New System.Drawing.Point(0, 0)
        Me.tvJob.Name = "tvJob"
        Me.tvJob.NodesConnector = Me.NodeConnector1
        Me.tvJob.NodeStyle = Me.stlParent
        Me.tvJob.PathSeparator = ";"
        Me.tvJob.Size = New System.Drawing.Size(375, 355)
        Me.tvJob.Styles.Add(Me.stlParent)
        Me.tvJob.Styles.Add(Me.stlChild)
        Me.tvJob.TabIndex = 1
        '
        'NodeConnector1
        '
        Me.NodeConnector1.LineColor = System.Drawing.SystemColors.ControlText
        '
        'stlParent
        '
        Me.stlParent.BackColor = System.Drawing.Color.Transparent
        Me.stlParent.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.stlParent.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.stlParent.Name = "stlParent"
        Me.stlParent.TextColor = System.Drawing.Color.Black
        '
        'stlChild
        '
        Me.stlChild.BackColor = System.Drawing.Color.Transparent
        Me.stlChild.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.stlChild.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.stlChild.Name = "stlChild"
        Me.stlChild.TextColor = System.Drawing.Color.DarkGreen
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(378, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(5, 355)
        Me.Label1.TabIndex = 1
        '
        'JS_Panel2
        '
        Me.JS_Panel2.BorderColor = System.Drawing.Color.SteelBlue
        Me.JS_Panel2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.JS_Panel2.Controls.Add(Me.txtJobName)
        Me.JS_Panel2.Controls.Add(Me.txtJobIDP)
        Me.JS_Panel2.Controls.Add(Me.JS_Label1)
        Me.JS_Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Panel2.Location = New System.Drawing.Point(383, 3)
        Me.JS_Panel2.Name = "JS_Panel2"
        Me.JS_Panel2.Size = New System.Drawing.Size(564, 45)
        Me.JS_Panel2.TabIndex = 2
        Me.JS_Panel2.Value = 0
        '
        'txtJobName
        '
        Me.txtJobName.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtJobName.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtJobName.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtJobName.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtJobName.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtJobName.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtJobName.Border.Class = "TextBoxBorder"
        Me.txtJobName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtJobName.Enabled = False
        Me.txtJobName.FocusHighlightEnabled = True
        Me.txtJobName.IsASCII = False
        Me.txtJobName.Location = New System.Drawing.Point(247, 12)
        Me.txtJobName.LockedEdit = False
        Me.txtJobName.Name = "txtJobName"
        Me.txtJobName.PreventEnterBeep = True
        Me.txtJobName.Size = New System.Drawing.Size(303, 20)
        Me.txtJobName.TabIndex = 2
        '
        'txtJobIDP
        '
        Me.txtJobIDP.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.txtJobIDP.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtJobIDP.Border.BorderColor = System.Drawing.Color.SteelBlue
        Me.txtJobIDP.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtJobIDP.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtJobIDP.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtJobIDP.Border.Class = "TextBoxBorder"
        Me.txtJobIDP.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtJobIDP.Enabled = False
        Me.txtJobIDP.FocusHighlightEnabled = True
        Me.txtJobIDP.IsASCII = False
        Me.txtJobIDP.Location = New System.Drawing.Point(141, 12)
        Me.txtJobIDP.LockedEdit = False
        Me.txtJobIDP.Name = "txtJobIDP"
        Me.txtJobIDP.PreventEnterBeep = True
        Me.txtJobIDP.Size = New System.Drawing.Size(100, 20)
        Me.txtJobIDP.TabIndex = 1
        '
        'JS_Label1
        '
        Me.JS_Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.EndColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.ForeColor = System.Drawing.Color.White
        Me.JS_Label1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.JS_Label1.GradientRightToLeft = False
        Me.JS_Label1.Location = New System.Drawing.Point(14, 12)
        Me.JS_Label1.Name = "JS_Label1"
        Me.JS_Label1.Size = New System.Drawing.Size(125, 20)
        Me.JS_Label1.StartColor = System.Drawing.Color.SteelBlue
        Me.JS_Label1.TabIndex = 0
        Me.JS_Label1.Text = "Trung tâm chi phí (cha):"
        Me.JS_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.JS_Label1.UseGradient = False
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(383, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(564, 5)
        Me.Label2.TabIndex = 3
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddEnable = True
        Me.JS_ActionBar1.AddImage = CType(resources.GetObject("JS_ActionBar1.AddImage"), System.Drawing.Image)
        Me.JS_ActionBar1.AddText = "&Thêm"
        Me.JS_ActionBar1.AddVisible = False
        Me.JS_ActionBar1.BackColor = System.Drawing.Color.Transparent
        Me.JS_ActionBar1.BarVisible = False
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
        Me.JS_ActionBar1.DelVisible = True
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBar1.EditEnable = True
        Me.JS_ActionBar1.EditText = "&Sửa"
        Me.JS_ActionBar1.EditVisible = True
        Me.JS_ActionBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.iPri = CType(0, Byte)
        Me.JS_ActionBar1.IsLockControl = True
        Me.JS_ActionBar1.IsPrintBar = False
        Me.JS_ActionBar1.Location = New System.Drawing.Point(383, 53)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.Padding = New System.Windows.Forms.Padding(1)
        Me.JS_ActionBar1.PrintAutoExpandOnClick = False
        Me.JS_ActionBar1.PrintEnable = True
        Me.JS_ActionBar1.PrintText = "Xem/&In"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveEnable = True
        Me.JS_ActionBar1.SaveText = "&Lưu"
        Me.JS_ActionBar1.SaveVisible = True
        Me.JS_ActionBar1.Size = New System.Drawing.Size(564, 26)
        Me.JS_ActionBar1.Status = CType(3, Byte)
        Me.JS_ActionBar1.TabIndex = 4
        Me.JS_ActionBar1.UndoEnable = True
        Me.JS_ActionBar1.UndoText = "&Khôi Phục"
        Me.JS_ActionBar1.UndoVisible = True
        Me.JS_ActionBar1.Value = CType(0, Byte)
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Location = New System.Drawing.Point(383, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(564, 5)
        Me.Label3.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvDetail)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(383, 84)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(564, 274)
        Me.Panel1.TabIndex = 6
        '
        'dgvDetail
        '
        Me.dgvDetail.AllowUserToAddRows = False
        Me.dgvDetail.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Linen
        Me.dgvDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDetail.AutoColumnsName = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDetail.ControlAutoShow = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDetail.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDetail.EnterMode = Cyvotor.Libs.JS_Grid.EnterModeValue.MoveDown
        Me.dgvDetail.GridColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.dgvDetail.IsFindAuto = True
        Me.dgvDetail.IsHideZero = False
        Me.dgvDetail.IsMenu = True
        Me.dgvDetail.IsShow = False
        Me.dgvDetail.IsUsedID = False
        Me.dgvDetail.Location = New System.Drawing.Point(0, 0)
        Me.dgvDetail.LockedEdit = True
        Me.dgvDetail.Name = "dgvDetail"
        Me.dgvDetail.ShowRowNumber = True
        Me.dgvDetail.Size = New System.Drawing.Size(564, 274)
        Me.dgvDetail.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgvDetail.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "1")
        Me.ImageList1.Images.SetKeyName(1, "2")
        '
        'MZ_frmJobMap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(950, 361)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.JS_Panel2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.JS_Panel1)
        Me.KeyPreview = True
        Me.Name = "MZ_frmJobMap"
        Me.Text = "Thiết lập phân bổ chi phí theo TTCP"
        Me.JS_Panel1.ResumeLayout(False)
        CType(Me.tvJob, System.ComponentModel.ISupportInitialize).EndInit()
        Me.JS_Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents JS_Panel2 As Cyvotor.Libs.JS_Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dgvDetail As Cyvotor.Libs.JS_Grid
    Friend WithEvents txtJobName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtJobIDP As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents tvJob As DevComponents.AdvTree.AdvTree
    Friend WithEvents NodeConnector1 As DevComponents.AdvTree.NodeConnector
    Friend WithEvents stlParent As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents stlChild As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
