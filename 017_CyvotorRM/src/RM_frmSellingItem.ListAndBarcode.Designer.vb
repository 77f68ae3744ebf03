Partial Class RM_frmSellingItem
    Inherits Libs.JS_Form

    Friend WithEvents JS_ActionBar1 As Libs.JS_ActionBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents sptList As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem2 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvList As Libs.JS_GridX
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents lblMRowID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lblStampID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents JS_Panel2 As Libs.JS_Panel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents sptBarcode As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem3 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents JS_Panel1 As Libs.JS_Panel
    Friend WithEvents JS_Label1 As Libs.JS_Label
    Friend WithEvents JS_Label3 As Libs.JS_Label
    Friend WithEvents JS_Label5 As Libs.JS_Label
    Friend WithEvents JS_Label4 As Libs.JS_Label
    Friend WithEvents nudBaseChangeAmt As Libs.JS_NumericUpDown
    Friend WithEvents nudBasePayAmt As Libs.JS_NumericUpDown
    Friend WithEvents nudBaseAmtDisc As Libs.JS_NumericUpDown
    Friend WithEvents nudBaseAmtAftVAT As Libs.JS_NumericUpDown
    Friend WithEvents btnSave As Libs.JS_Button
    Friend WithEvents btnBill1 As Libs.JS_Button
    Friend WithEvents nudInvQty As Libs.JS_NumericUpDown
    Friend WithEvents JS_Label6 As Libs.JS_Label
    Friend WithEvents JS_Label7 As Libs.JS_Label
    Friend WithEvents txtItemSeri As Libs.JS_TextBox
    Friend WithEvents btnNumbad000 As Libs.JS_Button
    Friend WithEvents btnNumbad00 As Libs.JS_Button
    Friend WithEvents btnNumbad0 As Libs.JS_Button
    Friend WithEvents btnNumbad3 As Libs.JS_Button
    Friend WithEvents btnNumbad2 As Libs.JS_Button
    Friend WithEvents btnNumbad1 As Libs.JS_Button
    Friend WithEvents btnNumbad6 As Libs.JS_Button
    Friend WithEvents btnNumbad5 As Libs.JS_Button
    Friend WithEvents btnNumbad4 As Libs.JS_Button
    Friend WithEvents btnNumbad9 As Libs.JS_Button
End Class
