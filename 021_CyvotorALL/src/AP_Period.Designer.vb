<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AP_Period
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
        Me.lblPeriod1 = New Cyvotor.Libs.JS_Label
        Me.cmbPeriodID1 = New Cyvotor.Libs.JS_ComboEx
        Me.lblPeriod2 = New Cyvotor.Libs.JS_Label
        Me.cmbPeriodID2 = New Cyvotor.Libs.JS_ComboEx
        Me.SuspendLayout()
        '
        'lblPeriod1
        '
        Me.lblPeriod1.BackColor = System.Drawing.Color.Transparent
        Me.lblPeriod1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPeriod1.Location = New System.Drawing.Point(6, 8)
        Me.lblPeriod1.Name = "lblPeriod1"
        Me.lblPeriod1.Size = New System.Drawing.Size(80, 20)
        Me.lblPeriod1.TabIndex = 0
        Me.lblPeriod1.Text = "Từ kỳ:"
        '
        'cmbPeriodID1
        '
        Me.cmbPeriodID1.Location = New System.Drawing.Point(90, 8)
        Me.cmbPeriodID1.Name = "cmbPeriodID1"
        Me.cmbPeriodID1.Size = New System.Drawing.Size(100, 20)
        Me.cmbPeriodID1.TabIndex = 1
        '
        'lblPeriod2
        '
        Me.lblPeriod2.BackColor = System.Drawing.Color.Transparent
        Me.lblPeriod2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPeriod2.Location = New System.Drawing.Point(200, 8)
        Me.lblPeriod2.Name = "lblPeriod2"
        Me.lblPeriod2.Size = New System.Drawing.Size(80, 20)
        Me.lblPeriod2.TabIndex = 2
        Me.lblPeriod2.Text = "Đến kỳ:"
        '
        'cmbPeriodID2
        '
        Me.cmbPeriodID2.Location = New System.Drawing.Point(290, 8)
        Me.cmbPeriodID2.Name = "cmbPeriodID2"
        Me.cmbPeriodID2.Size = New System.Drawing.Size(100, 20)
        Me.cmbPeriodID2.TabIndex = 3
        '
        'AP_Period
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.cmbPeriodID2)
        Me.Controls.Add(Me.lblPeriod2)
        Me.Controls.Add(Me.cmbPeriodID1)
        Me.Controls.Add(Me.lblPeriod1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "AP_Period"
        Me.Size = New System.Drawing.Size(500, 36)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblPeriod1 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbPeriodID1 As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents lblPeriod2 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbPeriodID2 As Cyvotor.Libs.JS_ComboEx

End Class
