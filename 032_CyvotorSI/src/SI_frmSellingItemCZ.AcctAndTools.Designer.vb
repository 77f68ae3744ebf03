Partial Class SI_frmSellingItemCZ
    Inherits Cyvotor.Libs.JS_Form

    Friend WithEvents JS_Label37 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbVATCostAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label38 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbVATAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label36 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbDebtAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label35 As Cyvotor.Libs.JS_Label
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
    Friend WithEvents chkIsLocked As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsFixedCost As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsVATCost As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsNoneVAT As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsHadSV As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents SuperTabControlPanel8 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabAcct As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents dgvAcct As Cyvotor.Libs.JS_GridX
    Friend WithEvents cldDebtDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label45 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label46 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtInvObjectName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbInvObjectID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents btnIVB As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnTools As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCB As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnDebt As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSOID As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents lblSOID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents btnDelZero As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnDR As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents JS_Label47 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtCusTruck As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label20 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbDevNationID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents cldInvDate As Cyvotor.Libs.JS_Date
    Friend WithEvents txtInvRemarks As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label29 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtInvCode As Cyvotor.Libs.JS_TextBox

End Class
