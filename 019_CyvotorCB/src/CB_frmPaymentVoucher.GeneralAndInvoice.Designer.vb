Partial Class CB_frmPaymentVoucher
    Inherits Cyvotor.Libs.JS_Form

    Friend WithEvents nudOrglRate As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label11 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbOrglID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents lblStampID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents txtiAppName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label12 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtObjectName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtPayer As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbProfileID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label22 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtProfileName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents btnDebt As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtiDataName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label34 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label35 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsLocked As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents nudBaseAmt As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label13 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudOrglAmt As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label8 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbCashAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label46 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtPRTypeName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbPRTypeID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label47 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtVoucherNumber As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtVoucherCount As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
    Friend WithEvents SuperTabControlPanel5 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents VatGrid As Cyvotor.Libs.JS_GridX
    Friend WithEvents SuperTabItem5 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents btnBal As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtBankVoucher As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label10 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnBC As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents cmbShiftID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label14 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudiApp As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudiStatus As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents nudiData As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents btnRate As Cyvotor.Libs.JS_Button
End Class
