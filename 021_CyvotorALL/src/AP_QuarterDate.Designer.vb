<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AP_QuarterDate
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
        Me.lblPeriod = New Cyvotor.Libs.JS_Label
        Me.cmbQuarterID = New Cyvotor.Libs.JS_ComboEx
        Me.cldDate1 = New Cyvotor.Libs.JS_Date
        Me.cldDate2 = New Cyvotor.Libs.JS_Date
        Me.SuspendLayout()
        '
        'lblPeriod
        '
        Me.lblPeriod.BackColor = System.Drawing.Color.Transparent
        Me.lblPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPeriod.Location = New System.Drawing.Point(6, 8)
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Size = New System.Drawing.Size(80, 20)
        Me.lblPeriod.TabIndex = 0
        Me.lblPeriod.Text = "Quý:"
        '
        'cmbQuarterID
        '
        Me.cmbQuarterID.Location = New System.Drawing.Point(90, 8)
        Me.cmbQuarterID.Name = "cmbQuarterID"
        Me.cmbQuarterID.Size = New System.Drawing.Size(100, 20)
        Me.cmbQuarterID.TabIndex = 1
        '
        'cldDate1
        '
        Me.cldDate1.Location = New System.Drawing.Point(200, 8)
        Me.cldDate1.Name = "cldDate1"
        Me.cldDate1.Size = New System.Drawing.Size(90, 20)
        Me.cldDate1.TabIndex = 2
        '
        'cldDate2
        '
        Me.cldDate2.Location = New System.Drawing.Point(300, 8)
        Me.cldDate2.Name = "cldDate2"
        Me.cldDate2.Size = New System.Drawing.Size(90, 20)
        Me.cldDate2.TabIndex = 3
        '
        'AP_QuarterDate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.cldDate2)
        Me.Controls.Add(Me.cldDate1)
        Me.Controls.Add(Me.cmbQuarterID)
        Me.Controls.Add(Me.lblPeriod)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "AP_QuarterDate"
        Me.Size = New System.Drawing.Size(500, 36)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblPeriod As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbQuarterID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents cldDate1 As Cyvotor.Libs.JS_Date
    Friend WithEvents cldDate2 As Cyvotor.Libs.JS_Date

End Class
