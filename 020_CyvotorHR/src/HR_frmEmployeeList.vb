' Declares the designer-managed controls of an employee-list form built on JS_Form: lookup combo
' boxes, text boxes, dates, buttons, and tabs holding grids with action bars. It also adds two
' private state fields, a flag and a row identifier.
Imports DevComponents.DotNetBar
Imports Cyvotor.Libs.JS_String
Imports Cyvotor.Libs.JS_Message
Imports Cyvotor.Libs.JS_MySql
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class HR_frmEmployeeList
    Inherits Libs.JS_Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so methods of this class can bind to its events through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents cmbReligionID As Libs.JS_ComboEx
    Friend WithEvents cmbEthnicID As Libs.JS_ComboEx
    Friend WithEvents cmbP_Blood As Libs.JS_ComboEx
    Friend WithEvents cmbInsurPeriodID As Libs.JS_ComboEx
    ''' <summary>
    ''' Province and district combos come in two pairs, suffixed 1 and 2.
    ''' </summary>
    Friend WithEvents cmbP_ProvinceID2 As Libs.JS_ComboEx
    Friend WithEvents cmbP_DistrictID2 As Libs.JS_ComboEx
    Friend WithEvents cmbP_ProvinceID1 As Libs.JS_ComboEx
    Friend WithEvents cmbP_DistrictID1 As Libs.JS_ComboEx
    Friend WithEvents cmbJobTitleID As Libs.JS_ComboEx
    Friend WithEvents cmbSignerID As Libs.JS_ComboEx
    Friend WithEvents cmbBankID As Libs.JS_ComboEx
    Friend WithEvents cmbQuitID As Libs.JS_ComboEx
    Friend WithEvents cmbDepartmentID As Libs.JS_ComboEx
    Friend WithEvents cmbManagerID As Libs.JS_ComboEx
    Friend WithEvents txtQuitName As Libs.JS_TextBox
    Friend WithEvents txtBranchID As Libs.JS_TextBox
    Friend WithEvents SuperTabControlPanel20 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabPause As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents dgvPause As Libs.JS_Grid
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents JS_ActionBarPause As Libs.JS_ActionBar
    Friend WithEvents cldJoinDate As Libs.JS_Date
    Friend WithEvents JS_Label72 As Libs.JS_Label
    Friend WithEvents SuperTabControlPanel21 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tabAccid As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents dgvAccid As Libs.JS_Grid
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents JS_ActionBarAccid As Libs.JS_ActionBar
    Friend WithEvents btnQSave As Libs.JS_Button
    Friend WithEvents btnQEdit As Libs.JS_Button
    Friend WithEvents txtQuitedText As Libs.JS_TextBox
    Friend WithEvents JS_Label73 As Libs.JS_Label
    Friend WithEvents btnQUndo As Libs.JS_Button
    Friend WithEvents btnIDE As Libs.JS_Button

    ''' <summary>
    ''' A class-level Dim is private to the form, and the field starts as False until code sets it.
    ''' </summary>
    Dim _ControlCreated As Boolean
    ''' <summary>
    ''' The field starts as Nothing rather than an empty string, so any test of it must allow for
    ''' Nothing.
    ''' </summary>
    Dim _JobRowID As String

End Class
