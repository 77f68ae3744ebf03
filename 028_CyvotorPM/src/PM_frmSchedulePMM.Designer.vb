<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PM_frmSchedulePMM
    Inherits Cyvotor.Libs.JS_Form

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

    Friend WithEvents ExpandablePanel1 As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents Chart1 As Braincase.GanttChart.Chart
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnData As Cyvotor.Libs.JS_Button
    Friend WithEvents JS_Panel2 As Cyvotor.Libs.JS_Panel
    Friend WithEvents dgvDetail As Libs.JS_GridX
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlOption As Cyvotor.Libs.JS_Panel
    Friend WithEvents JS_Label2 As Cyvotor.Libs.JS_Label
    Friend WithEvents JS_Label1 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbObjectID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents txtSOID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label3 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbStageID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents opt2 As Cyvotor.Libs.JS_RadioButton
    Friend WithEvents opt1 As Cyvotor.Libs.JS_RadioButton
    Friend WithEvents opt3 As Cyvotor.Libs.JS_RadioButton
    Friend WithEvents opt4 As Cyvotor.Libs.JS_RadioButton
    Friend WithEvents JS_Label4 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbBranchID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents txtPMID As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_Label6 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbStoreID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents opt5 As Cyvotor.Libs.JS_RadioButton
    Friend WithEvents mnuContext As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuContext1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContext2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbCreatorID As Cyvotor.Libs.JS_ComboEx

End Class
