Partial Class PI_frmPurchasingOrder
    Inherits Cyvotor.Libs.JS_Form

    Friend WithEvents JS_Panel2 As Cyvotor.Libs.JS_Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents JS_Panel3 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtiStatusName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbBranchID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label6 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtiPOTypeName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbExecutorID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label10 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudOrglRate As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label11 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbOrglID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents lblStampID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents JS_Label13 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbContractID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents txtiAppName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label12 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtVenObjectName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtSalemanName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtDevSONumber As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label16 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldDevSODate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label15 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDevName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label14 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDevShipper As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label18 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDevAddress As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label17 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbDevNationID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label20 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDevReceiver As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label19 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtDevPayment As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label21 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbProfileID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label22 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtProfileName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents btnPQ As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtInvObjectName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbInvObjectID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label23 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnIVB As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnTools As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnDebt As DevComponents.DotNetBar.ButtonItem

End Class
