Imports Cyvotor.Libs

Partial Class FA_frmReturnAsset
    Inherits Cyvotor.Libs.JS_Form

    Friend WithEvents JS_Label5 As JS_Label
    Friend WithEvents txtiStatusName As JS_TextBox
    Friend WithEvents JS_Label7 As JS_Label
    Friend WithEvents cmbBranchID As JS_ComboEx
    Friend WithEvents JS_Label6 As JS_Label
    Friend WithEvents txtiDataName As JS_TextBox
    Friend WithEvents nudOrglRate As JS_NumericUpDown
    Friend WithEvents JS_Label11 As JS_Label
    Friend WithEvents cmbOrglID As JS_ComboEx
    Friend WithEvents lblStampID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents JS_Label13 As JS_Label
    Friend WithEvents cmbContractID As JS_ComboEx
    Friend WithEvents txtiAppName As JS_TextBox
    Friend WithEvents JS_Label12 As JS_Label
    Friend WithEvents txtVenObjectName As JS_TextBox
    Friend WithEvents txtSalemanName As JS_TextBox
    Friend WithEvents txtDevName As JS_TextBox
    Friend WithEvents JS_Label14 As JS_Label
    Friend WithEvents txtDevShipper As JS_TextBox
    Friend WithEvents JS_Label18 As JS_Label
    Friend WithEvents txtDevAddress As JS_TextBox
    Friend WithEvents JS_Label17 As JS_Label
    Friend WithEvents cmbDevNationID As JS_ComboEx
    Friend WithEvents JS_Label20 As JS_Label
    Friend WithEvents txtDevReceiver As JS_TextBox
    Friend WithEvents JS_Label19 As JS_Label
    Friend WithEvents txtDevTruck As JS_TextBox
    Friend WithEvents JS_Label21 As JS_Label
    Friend WithEvents txtPaymentName As JS_TextBox
    Friend WithEvents cmbProfileID As JS_ComboEx
    Friend WithEvents JS_Label22 As JS_Label
    Friend WithEvents txtProfileName As JS_TextBox
    Friend WithEvents txtInvObjectName As JS_TextBox
    Friend WithEvents cmbInvObjectID As JS_ComboEx
    Friend WithEvents JS_Label23 As JS_Label
    Friend WithEvents SuperTabControlPanel7 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem7 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents JS_Panel5 As JS_Panel
    Friend WithEvents txtInvRemarks As JS_TextBox
    Friend WithEvents JS_Label29 As JS_Label
    Friend WithEvents txtInvBuyer As JS_TextBox
    Friend WithEvents JS_Label27 As JS_Label
    Friend WithEvents txtInvMode As JS_TextBox
    Friend WithEvents JS_Label28 As JS_Label
    Friend WithEvents txtInvAddress As JS_TextBox
    Friend WithEvents JS_Label26 As JS_Label
    Friend WithEvents txtTaxCode As JS_TextBox
    Friend WithEvents JS_Label25 As JS_Label
    Friend WithEvents txtInvName As JS_TextBox
    Friend WithEvents JS_Label24 As JS_Label
End Class
