Partial Public Class FM_frmAssetList
    Inherits Cyvotor.Libs.JS_Form

    Friend WithEvents JS_Panel1 As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtAssetID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents chkIsLocked As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents txtAssetName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents dgvList As Cyvotor.Libs.JS_GridX
    Friend WithEvents sptList As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents sptDetail As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabPart As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tabAsset As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabList As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents txtBarcode As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbUMID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudFMLife As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label10 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudModelYear As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents cldBuyDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label9 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label8 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbMadeInID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbObjectID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label6 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtModelName As Cyvotor.Libs.JS_TextBox
    Friend WithEvents cmbModelID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtRemarks As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label11 As Cyvotor.Libs.JS_Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents JS_ActionBarList As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dgvPart As Cyvotor.Libs.JS_Grid
    Friend WithEvents SuperTabControlPanel4 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents dgvTranfer As Cyvotor.Libs.JS_Grid
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents btnTranferEdit As DevComponents.DotNetBar.ButtonItem
End Class
