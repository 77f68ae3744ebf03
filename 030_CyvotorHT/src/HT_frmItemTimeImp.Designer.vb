<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HT_frmItemTimeImp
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
        Me.JS_ActionBar1 = New Cyvotor.Libs.JS_ActionBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.AP_PeriodDate1 = New Cyvotor.ALL.AP_PeriodDate()
        Me.SuspendLayout()
        '
        'JS_ActionBar1
        '
        Me.JS_ActionBar1.AddImage = Global.Cyvotor.HT.My.Resources.Resources.Excel
        Me.JS_ActionBar1.AddText = "&Excel"
        Me.JS_ActionBar1.AddVisible = True
        Me.JS_ActionBar1.BarVisible = False
        Me.JS_ActionBar1.CloseText = "Đó&ng"
        Me.JS_ActionBar1.DelVisible = False
        Me.JS_ActionBar1.EditVisible = False
        Me.JS_ActionBar1.Group1Alignment = Cyvotor.Libs.JS_eItemAlignment.Far
        Me.JS_ActionBar1.Group2Alignment = Cyvotor.Libs.JS_eItemAlignment.Near
        Me.JS_ActionBar1.Location = New System.Drawing.Point(33, 97)
        Me.JS_ActionBar1.Name = "JS_ActionBar1"
        Me.JS_ActionBar1.PrintVisible = False
        Me.JS_ActionBar1.SaveVisible = False
        Me.JS_ActionBar1.Size = New System.Drawing.Size(481, 26)
        Me.JS_ActionBar1.TabIndex = 2
        Me.JS_ActionBar1.UndoVisible = False
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(5, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(526, 5)
        Me.Label1.TabIndex = 1
        '
        'AP_PeriodDate1
        '
        Me.AP_PeriodDate1.Date1Enabled = True
        Me.AP_PeriodDate1.Date2Enabled = True
        Me.AP_PeriodDate1.Location = New System.Drawing.Point(33, 26)
        Me.AP_PeriodDate1.Name = "AP_PeriodDate1"
        Me.AP_PeriodDate1.PeriodEnabled = True
        Me.AP_PeriodDate1.PeriodTitle = "Kỳ Lương:"
        Me.AP_PeriodDate1.Size = New System.Drawing.Size(481, 36)
        Me.AP_PeriodDate1.TabIndex = 3
        '
        'HT_frmItemTimeImp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(536, 149)
        Me.Controls.Add(Me.AP_PeriodDate1)
        Me.Controls.Add(Me.JS_ActionBar1)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.Name = "HT_frmItemTimeImp"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "Item Time Imp"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AP_PeriodDate1 As Cyvotor.ALL.AP_PeriodDate
End Class
