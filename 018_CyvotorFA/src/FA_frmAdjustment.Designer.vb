<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FA_frmAdjustment
    Inherits Libs.JS_Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents JS_ActionBar1 As Cyvotor.Libs.JS_ActionBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SuperTabControl1 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabControl3 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvDetail As Libs.JS_GridX
    Friend WithEvents SuperTabItem3 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents JS_Panel1 As Libs.JS_Panel
    Friend WithEvents SuperTabItem2 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents dgvList As Libs.JS_GridX
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents JS_Label1 As Libs.JS_Label
    Friend WithEvents btnID As Libs.JS_Button
    Friend WithEvents txtDocumentID As Libs.JS_TextBox
    Friend WithEvents cldDocumentDate As Libs.JS_Date
    Friend WithEvents JS_Label2 As Libs.JS_Label
    Friend WithEvents lblMRowID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents SuperTabControl2 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel4 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem4 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents JS_Panel2 As Libs.JS_Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbBranchID As Libs.JS_ComboEx
    Friend WithEvents JS_Label6 As Libs.JS_Label
    Friend WithEvents lblStampID As DevComponents.DotNetBar.LabelItem
    Friend WithEvents txtiAppName As Libs.JS_TextBox
    Friend WithEvents JS_Label12 As Libs.JS_Label
    Friend WithEvents cmbiApp As Libs.JS_ComboEx
    Friend WithEvents JS_Label22 As Libs.JS_Label
    Friend WithEvents btnFAB As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents txtiDataName As Libs.JS_TextBox
    Friend WithEvents JS_Label34 As Libs.JS_Label
    Friend WithEvents cmbiData As Libs.JS_ComboEx
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents txtProfileName As Libs.JS_TextBox
    Friend WithEvents cmbProfileID As Libs.JS_ComboEx
    Friend WithEvents txtMemoEG As Libs.JS_TextBox
    Friend WithEvents txtMemoVN As Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Libs.JS_Label
    Friend WithEvents cmbiStatus As Libs.JS_ComboEx
    Friend WithEvents txtiStatusName As Libs.JS_TextBox
    Friend WithEvents JS_Label5 As Libs.JS_Label

End Class
