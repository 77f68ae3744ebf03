<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IV_frmInventorySeri
    Inherits Cyvotor.Libs.JS_Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.AP_PeriodDate1 = New Cyvotor.ALL.AP_PeriodDate()
        Me.JS_Option21 = New Cyvotor.Libs.JS_Option2()
        Me.JS_iData1 = New Cyvotor.Libs.JS_iData()
        Me.ProgressBarX1 = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.SuspendLayout()
        '
        'AP_PeriodDate1
        '
        Me.AP_PeriodDate1.Name = "AP_PeriodDate1"
        Me.AP_PeriodDate1.TabIndex = 0
        Me.AP_PeriodDate1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AP_PeriodDate1.Size = New System.Drawing.Size(500, 36)
        Me.AP_PeriodDate1.PeriodTitle = "Kỳ kế toán:"
        Me.AP_PeriodDate1.Date1Enabled = True
        Me.AP_PeriodDate1.Date2Enabled = True
        '
        'JS_Option21
        '
        Me.JS_Option21.Name = "JS_Option21"
        Me.JS_Option21.TabIndex = 1
        Me.JS_Option21.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_Option21.Size = New System.Drawing.Size(500, 50)
        Me.JS_Option21.TextTitle = "Chi nhánh"
        Me.JS_Option21.Text1 = "Chi nhánh hiện hành"
        Me.JS_Option21.Text2 = "Tất cả chi nhánh"
        Me.JS_Option21.Value = CType(1, Byte)
        '
        'JS_iData1
        '
        Me.JS_iData1.Name = "JS_iData1"
        Me.JS_iData1.TabIndex = 2
        Me.JS_iData1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_iData1.Size = New System.Drawing.Size(500, 50)
        Me.JS_iData1.TextTitle = "Lớp dữ liệu"
        Me.JS_iData1.Text1 = "Quản trị"
        Me.JS_iData1.Text2 = "Tài chính"
        '
        'ProgressBarX1
        '
        Me.ProgressBarX1.Name = "ProgressBarX1"
        Me.ProgressBarX1.TabIndex = 3
        Me.ProgressBarX1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ProgressBarX1.Size = New System.Drawing.Size(500, 24)
        Me.ProgressBarX1.TextVisible = True
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.TabIndex = 4
        Me.JS_ActionBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.JS_ActionBar1.Size = New System.Drawing.Size(600, 26)
        Me.JS_ActionBar1.AddText = "&Thực hiện"
        Me.JS_ActionBar1.AddVisible = True
        Me.JS_ActionBar1.EditVisible = False
        Me.JS_ActionBar1.DelVisible = False
        Me.JS_ActionBar1.SaveVisible = False
        Me.JS_ActionBar1.UndoVisible = False
        Me.JS_ActionBar1.PrintVisible = False
        '
        'IV_frmInventorySeri
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 260)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.JS_ActionBar1, Me.ProgressBarX1, Me.JS_iData1, Me.JS_Option21, Me.AP_PeriodDate1})
        Me.KeyPreview = True
        Me.Name = "IV_frmInventorySeri"
        Me.Text = "Tính giá BQGQ theo Seri"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents AP_PeriodDate1 As Cyvotor.ALL.AP_PeriodDate
    Friend WithEvents JS_Option21 As Cyvotor.Libs.JS_Option2
    Friend WithEvents JS_iData1 As Cyvotor.Libs.JS_iData
    Friend WithEvents ProgressBarX1 As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
End Class
