Partial Class HR_frmEmployeeList
    Inherits Cyvotor.Libs.JS_Form

    Friend WithEvents mnuZoom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dgvFamily As Cyvotor.Libs.JS_Grid
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents JS_ActionBarFamily As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents dgvExp As Cyvotor.Libs.JS_Grid
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents JS_ActionBarExp As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents dgvJob As Cyvotor.Libs.JS_Grid
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents JS_ActionBarJob As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents dgvSalary As Cyvotor.Libs.JS_Grid
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents JS_ActionBarSalary As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents dgvContract As Cyvotor.Libs.JS_Grid
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents JS_ActionBarContract As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents dgvFile As Cyvotor.Libs.JS_Grid
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents JS_ActionBarFile As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents JS_GroupBox7 As Cyvotor.Libs.JS_GroupBox
    Friend WithEvents txtManagerName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label56 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label57 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label58 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtRemarks As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label59 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldSignerDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label60 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label61 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldBeginDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label62 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtJobTitleName As Cyvotor.Libs.JS_TextBox

End Class
