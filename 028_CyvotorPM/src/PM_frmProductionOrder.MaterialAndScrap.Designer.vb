Partial Class PM_frmProductionOrder
    Inherits Cyvotor.Libs.JS_Form

    Friend WithEvents txtObjectName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbiStatus As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents cmbProfileID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label22 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtProfileName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents btnPP As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SuperTabControlPanel7 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvM As Cyvotor.Libs.JS_GridX
    Friend WithEvents tabMItem As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents btnCalcM As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnIVB As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cmbFactoryID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnPPID As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnTools As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuDelZero As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnMQID As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSOID As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCFI As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents lblPPID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lblSOID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents SuperTabControlPanel5 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvS As Cyvotor.Libs.JS_GridX
    Friend WithEvents tabSItem As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents btnBOM As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnScrap As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtRemarks As Cyvotor.Libs.JS_TextBox
    Friend WithEvents btnText As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnAlloF As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnAlloM As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_GridBarF As Cyvotor.Libs.JS_GridBar
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents JS_GridBarM As Cyvotor.Libs.JS_GridBar
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents JS_GridBarS As Cyvotor.Libs.JS_GridBar
End Class
