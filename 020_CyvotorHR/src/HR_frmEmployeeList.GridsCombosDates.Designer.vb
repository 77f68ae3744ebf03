Partial Class HR_frmEmployeeList
    Inherits Cyvotor.Libs.JS_Form

    Friend WithEvents JS_Label63 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldDecisionDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label64 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnIDJ As Cyvotor.Libs.JS_Button
    Friend WithEvents txtDecisionNo As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label65 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldEnterDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label66 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_GroupBox8 As Cyvotor.Libs.JS_GroupBox
    Friend WithEvents cldQuitDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label67 As Cyvotor.Libs.JS_Label
    Friend WithEvents dgvDegree As Cyvotor.Libs.JS_Grid
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents JS_ActionBarDegree As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents dgvPIT As Cyvotor.Libs.JS_GridX
    Friend WithEvents dgvInsur As Cyvotor.Libs.JS_GridX
    Friend WithEvents dgvIncome As Cyvotor.Libs.JS_GridX
    Friend WithEvents JS_Label68 As Cyvotor.Libs.JS_Label
    Friend WithEvents cldQuitedDate As Cyvotor.Libs.JS_Date
    Friend WithEvents JS_Label69 As Cyvotor.Libs.JS_Label
    Friend WithEvents SuperTabControlPanel18 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabBHYT As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents dgvBHYT As Cyvotor.Libs.JS_Grid
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents JS_ActionBarBHYT As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents SuperTabControlPanel19 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvVL As Cyvotor.Libs.JS_GridX
    Friend WithEvents tabVacation As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents txtEmployeeNameASCII As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents btnQuitID As Libs.JS_Button
    Friend WithEvents txtQuitedNo As Libs.JS_TextBox
    Friend WithEvents JS_Label4 As Libs.JS_Label
    Friend WithEvents JS_Label70 As Libs.JS_Label
    Friend WithEvents JS_Label71 As Libs.JS_Label
    Friend WithEvents txtGender As Libs.JS_TextBox
    Friend WithEvents cmbGender As Libs.JS_ComboEx
    Friend WithEvents cmbIDProvinceID As Libs.JS_ComboEx
    Friend WithEvents cmbNativeProvinceID As Libs.JS_ComboEx
    Friend WithEvents cmbUserID As Libs.JS_ComboEx
    Friend WithEvents cmbDegreeID As Libs.JS_ComboEx
    Friend WithEvents cmbMaritalID As Libs.JS_ComboEx
    Friend WithEvents cmbNationID As Libs.JS_ComboEx
End Class
