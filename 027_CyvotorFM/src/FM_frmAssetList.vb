' Declares part of an asset-list form built on JS_Form, holding five asset data objects and the
' tabs, grids, panels and toolbar buttons for its transfer, plan and configuration views. The
' constructor runs InitializeComponent, and Dispose releases the component container before the
' base form.
Imports Cyvotor.Libs

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FM_frmAssetList
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>
    ''' These objects are created once per form instance, after the base constructor and before the
    ''' constructor body runs.
    ''' </summary>
    Private _List As New FM_clsAssetList
    Private _Part As New FM_clsAssetPart
    Private _CFG As New FM_clsAssetConfig
    Private _Tranfer As New FM_clsAssetTranfer
    Private _Plan As New FM_clsAssetPlan
    ''' <summary>
    ''' Starts False, the Boolean default.
    ''' </summary>
    Private _ControlCreated As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's Dispose still runs if disposing the
        ' container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, and is skipped if it was
            ' never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents btnTranferDel As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents tabTranfer As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents btnTranferAdd As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SuperTabControlPanel5 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents dgvPlan As JS_Grid
    Friend WithEvents tabPlan As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel6 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents dgvCfg As JS_Grid
    Friend WithEvents Bar3 As DevComponents.DotNetBar.Bar
    Friend WithEvents btnCfgEdit As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCfgCopy As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCfgExcel As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCfgSave As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCfgUndo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCfgDel As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents tabCfg As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents btnID As Cyvotor.Libs.JS_Button

End Class
