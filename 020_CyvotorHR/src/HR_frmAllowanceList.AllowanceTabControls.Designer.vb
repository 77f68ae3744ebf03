Imports Cyvotor.Libs
Partial Class HR_frmAllowanceList
    Inherits Cyvotor.Libs.JS_Form

    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents dgvList As Cyvotor.Libs.JS_GridX
    Friend WithEvents JS_Panel2 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsLocked As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents txtAllowanceID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtAllowanceTypeName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtAllowanceName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents chkIsSalaryAVG As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsPIT As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsJL As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsHI As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsSI As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents txtApplyName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents btniApply As Cyvotor.Libs.JS_Button
    Friend WithEvents btnShift As Cyvotor.Libs.JS_Button
    Friend WithEvents cmbApplyID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents cmbAllowanceTypeID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents nudiDec As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label6 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbBranchID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtAllowanceValueName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbAllowanceValueID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
    Friend WithEvents Line1 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents txtAllowanceShift As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbAllowanceShift As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label8 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbPrintID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label9 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnID As Cyvotor.Libs.JS_Button
    Friend WithEvents chkIsDate2 As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsDate1 As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents SuperTabControl1 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
End Class
