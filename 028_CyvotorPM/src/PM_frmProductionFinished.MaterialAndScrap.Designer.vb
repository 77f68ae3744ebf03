Partial Class PM_frmProductionFinished
    Inherits Cyvotor.Libs.JS_Form

    Friend WithEvents cmbProfileID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label22 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtProfileName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents btnPM As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SuperTabControlPanel7 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvM As Cyvotor.Libs.JS_GridX
    Friend WithEvents tabM As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents btnCalcM As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtiDataName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsFixedCostF As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsFixedCostM As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents cmbACode5ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label40 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode4ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label41 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode3ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label42 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode2ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label43 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbACode1ID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label44 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbCostID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label39 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbJobID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label37 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnIVB As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cmbFactoryID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label8 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnTools As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuDelZero As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents lblPMID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents btnPMID As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuClearM As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SuperTabControlPanel5 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvS As Cyvotor.Libs.JS_GridX
    Friend WithEvents SuperTabItem3 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel8 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dgvE As Cyvotor.Libs.JS_GridX
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tabE As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents JS_GridBarE As Cyvotor.Libs.JS_GridBar
    Friend WithEvents btnAlloF As DevComponents.DotNetBar.ButtonItem
End Class
