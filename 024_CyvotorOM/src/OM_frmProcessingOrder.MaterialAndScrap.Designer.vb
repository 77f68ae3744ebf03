Partial Class OM_frmProcessingOrder
    Inherits Libs.JS_Form

    Friend WithEvents lblStampID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents JS_Label12 As Libs.JS_Label
    Friend WithEvents txtObjectName As Libs.JS_TextBox
    Friend WithEvents cmbiStatus As Libs.JS_ComboEx
    Friend WithEvents cmbProfileID As Libs.JS_ComboEx
    Friend WithEvents JS_Label22 As Libs.JS_Label
    Friend WithEvents txtProfileName As Libs.JS_TextBox
    Friend WithEvents btnPP As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SuperTabControlPanel7 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvM As Libs.JS_GridX
    Friend WithEvents SuperTabItem7 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents btnCalcM As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnIVB As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPPID As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnTools As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuDelZero As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents chkIsAllowLessZero As Libs.JS_CheckBox
    Friend WithEvents btnOQID As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSOID As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCFI As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents lblSOID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lblPPID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents SuperTabControlPanel5 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvS As Libs.JS_GridX
    Friend WithEvents SuperTabItem5 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents btnBOM As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnScrap As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnPrice As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtRemarks As Libs.JS_TextBox
    Friend WithEvents btnText As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnAlloF As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnAlloM As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents JS_GridBarF As Libs.JS_GridBar
    Friend WithEvents btnPriceOF As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents JS_GridBarS As Libs.JS_GridBar
End Class
