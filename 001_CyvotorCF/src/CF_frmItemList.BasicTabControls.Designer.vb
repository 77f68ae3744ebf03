Partial Class CF_frmItemList
    Inherits Libs.JS_Form

    Friend WithEvents JS_Panel1 As Libs.JS_Panel
    Friend WithEvents JS_ActionBar1 As Libs.JS_ActionBar
    Friend WithEvents JS_Label1 As Libs.JS_Label
    Friend WithEvents txtID As Libs.JS_TextBox
    Friend WithEvents txtItemName As Libs.JS_TextBox
    Friend WithEvents JS_Label2 As Libs.JS_Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dgvList As Libs.JS_GridX
    Friend WithEvents cmbItemGrpID As Libs.JS_ComboEx
    Friend WithEvents JS_Label3 As Libs.JS_Label
    Friend WithEvents chkIsBuy As Libs.JS_CheckBox
    Friend WithEvents SuperTabControl1 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem2 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents chkIsFGood As Libs.JS_CheckBox
    Friend WithEvents chkIsSell As Libs.JS_CheckBox
    Friend WithEvents cmbVolUMID As Libs.JS_ComboEx
    Friend WithEvents JS_Label5 As Libs.JS_Label
    Friend WithEvents cmbInvUMID As Libs.JS_ComboEx
    Friend WithEvents JS_Label4 As Libs.JS_Label
    Friend WithEvents cmbOutVATID As Libs.JS_ComboEx
    Friend WithEvents JS_Label8 As Libs.JS_Label
    Friend WithEvents cmbInVATID As Libs.JS_ComboEx
    Friend WithEvents JS_Label9 As Libs.JS_Label
    Friend WithEvents cmbInvAcctID As Libs.JS_ComboEx
    Friend WithEvents JS_Label6 As Libs.JS_Label
    Friend WithEvents cmbStoreID As Libs.JS_ComboEx
    Friend WithEvents JS_Label7 As Libs.JS_Label
    Friend WithEvents JS_Panel2 As Libs.JS_Panel
    Friend WithEvents chkIsSize As Libs.JS_CheckBox
    Friend WithEvents chkIsLot As Libs.JS_CheckBox
    Friend WithEvents chkIsColor As Libs.JS_CheckBox
    Friend WithEvents chkIsSeri As Libs.JS_CheckBox
    Friend WithEvents cmbInvMetd As Libs.JS_ComboEx
    Friend WithEvents JS_Label15 As Libs.JS_Label
    Friend WithEvents cmbMadeInID As Libs.JS_ComboEx
    Friend WithEvents JS_Label14 As Libs.JS_Label
End Class
