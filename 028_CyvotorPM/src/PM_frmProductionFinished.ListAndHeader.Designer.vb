Partial Class PM_frmProductionFinished
    Inherits Libs.JS_Form

    Friend WithEvents JS_ActionBar1 As Libs.JS_ActionBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents sptList As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents sptDetail As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvF As Libs.JS_GridX
    Friend WithEvents tabF As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents JS_Panel1 As Libs.JS_Panel
    Friend WithEvents SuperTabItem2 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvList As Libs.JS_GridX
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents JS_Label1 As Libs.JS_Label
    Friend WithEvents btnID As Libs.JS_Button
    Friend WithEvents txtDocumentID As Libs.JS_TextBox
    Friend WithEvents JS_Label4 As Libs.JS_Label
    Friend WithEvents txtMemoVN As Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Libs.JS_Label
    Friend WithEvents cldDocumentDate As Libs.JS_Date
    Friend WithEvents JS_Label2 As Libs.JS_Label
    Friend WithEvents lblMRowID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents cmbObjectID As Libs.JS_ComboEx
    Friend WithEvents sptGeneral As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel4 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem4 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel6 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem6 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents txtMemoEG As Libs.JS_TextBox
    Friend WithEvents JS_Panel2 As Libs.JS_Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents JS_Panel4 As Libs.JS_Panel
    Friend WithEvents JS_Label5 As Libs.JS_Label
    Friend WithEvents txtiStatusName As Libs.JS_TextBox
    Friend WithEvents cmbBranchID As Libs.JS_ComboEx
    Friend WithEvents JS_Label6 As Libs.JS_Label
    Friend WithEvents lblStampID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents txtiAppName As Libs.JS_TextBox
    Friend WithEvents JS_Label12 As Libs.JS_Label
    Friend WithEvents txtObjectName As Libs.JS_TextBox
End Class
