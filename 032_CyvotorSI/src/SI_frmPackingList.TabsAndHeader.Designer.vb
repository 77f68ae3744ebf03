Partial Class SI_frmPackingList
    Inherits Cyvotor.Libs.JS_Form

    Friend WithEvents JS_ActionBar1 As Libs.JS_ActionBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents sptList As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents sptDetail As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvDetail As Libs.JS_GridX
    Friend WithEvents tabPlan As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents JS_Panel1 As Libs.JS_Panel
    Friend WithEvents tabDetail As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvList As Libs.JS_GridX
    Friend WithEvents tabList As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents txtMemoVN As Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Libs.JS_Label
    Friend WithEvents lblMRowID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents sptMaster As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel4 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabCommon As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents txtMemoEG As Libs.JS_TextBox
    Friend WithEvents JS_Panel2 As Libs.JS_Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbBranchID As Libs.JS_ComboEx
    Friend WithEvents JS_Label6 As Libs.JS_Label
    Friend WithEvents lblStampID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents btnSOID As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents JS_Label1 As Libs.JS_Label
    Friend WithEvents cmbObjectID As Libs.JS_ComboEx
    Friend WithEvents txtObjectName As Libs.JS_TextBox
    Friend WithEvents btnSIID As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtPackingNo As Libs.JS_TextBox
    Friend WithEvents txtInvoiceNo As Libs.JS_TextBox
    Friend WithEvents cldShipmentDate As Libs.JS_Date
    Friend WithEvents JS_Label8 As Libs.JS_Label
    Friend WithEvents cldInvoiceDate As Libs.JS_Date
    Friend WithEvents cldPackingDate As Libs.JS_Date
    Friend WithEvents JS_Label5 As Libs.JS_Label
    Friend WithEvents JS_Label7 As Libs.JS_Label
    Friend WithEvents JS_Label4 As Libs.JS_Label
    Friend WithEvents JS_Label2 As Libs.JS_Label
    Friend WithEvents txtOrderNo As Libs.JS_TextBox
    Friend WithEvents JS_Label9 As Libs.JS_Label
End Class
