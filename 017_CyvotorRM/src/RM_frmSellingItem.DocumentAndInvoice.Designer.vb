Partial Class RM_frmSellingItem
    Inherits Cyvotor.Libs.JS_Form

    Friend WithEvents btnNumbad8 As Cyvotor.Libs.JS_Button
    Friend WithEvents btnNumbad7 As Cyvotor.Libs.JS_Button
    Friend WithEvents btnBack As Cyvotor.Libs.JS_Button
    Friend WithEvents btnOK As Cyvotor.Libs.JS_Button
    Friend WithEvents btnMultiply As Cyvotor.Libs.JS_Button
    Friend WithEvents btnDot As Cyvotor.Libs.JS_Button
    Friend WithEvents btnBill2 As Cyvotor.Libs.JS_Button
    Friend WithEvents sptDetail As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel5 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem5 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel6 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem6 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents dgvDetail As Cyvotor.Libs.JS_GridX
    Friend WithEvents JS_Panel4 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_Label46 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbSalesmanID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents cmbProfileID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label22 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbBranchID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label8 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtMemoEG As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbCusObjectID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label10 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtMemoVN As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label11 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldDocumentDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label12 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnID As Cyvotor.Libs.JS_Button
    Friend WithEvents txtDocumentID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label13 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Panel5 As Cyvotor.Libs.JS_Panel
    Friend WithEvents cldInvDate As Cyvotor.Libs.JS_Date
    Friend WithEvents txtInvRemarks As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label29 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtInvCode As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtInvBuyer As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label15 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label27 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtInvMode As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtInvForm As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label28 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label16 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label23 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtInvSeri As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label24 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudInvValue As Cyvotor.Libs.JS_NumericUpDown


End Class
