Imports Cyvotor.Libs

Partial Class OM_frmProcessingReturn
    Inherits Cyvotor.Libs.JS_Form

    Friend WithEvents JS_ActionBar1 As JS_ActionBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents sptList As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents sptDetail As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvF As JS_GridX
    Friend WithEvents SuperTabItem3 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents JS_Panel1 As JS_Panel
    Friend WithEvents SuperTabItem2 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvList As JS_GridX
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents JS_Label1 As JS_Label
    Friend WithEvents btnID As JS_Button
    Friend WithEvents txtDocumentID As JS_TextBox
    Friend WithEvents JS_Label4 As JS_Label
    Friend WithEvents txtMemoVN As JS_TextBox
    Friend WithEvents JS_Label3 As JS_Label
    Friend WithEvents cldDocumentDate As JS_Date
    Friend WithEvents JS_Label2 As JS_Label
    Friend WithEvents lblMRowID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents cmbObjectID As JS_ComboEx
    Friend WithEvents sptCommon As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel4 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem4 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel6 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem6 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents txtMemoEG As JS_TextBox
    Friend WithEvents JS_Panel2 As JS_Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents JS_Panel4 As JS_Panel
    Friend WithEvents JS_Label5 As JS_Label
    Friend WithEvents txtiStatusName As JS_TextBox
    Friend WithEvents cmbBranchID As JS_ComboEx
    Friend WithEvents JS_Label6 As JS_Label
    Friend WithEvents lblStampID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents txtiAppName As JS_TextBox
    Friend WithEvents JS_Label12 As JS_Label
    Friend WithEvents txtObjectName As JS_TextBox
End Class
