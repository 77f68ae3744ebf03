' Designer-side half of a setup form: the constructor builds the controls, and Dispose releases
' the component container before the base form cleans up.
Imports Cyvotor.Libs

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AP_frmSetup
    Inherits JS_Form

    ''' <summary>
    ''' The WithEvents controls below are usable only after InitializeComponent has run.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed parts are freed only when disposing is true, and components may be Nothing
            ' if no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, base disposal still runs if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents txtDepStyle As JS_TextBox
    Friend WithEvents chkIsLocation As JS_CheckBox
    Friend WithEvents chkIsInvVAT As JS_CheckBox
    Friend WithEvents chkIsDualBook As JS_CheckBox
    Friend WithEvents cmbOpenListID As JS_ComboEx
    Friend WithEvents JS_Label17 As JS_Label
    Friend WithEvents chkIsSeri As JS_CheckBox
    Friend WithEvents chkIsLot As JS_CheckBox
    Friend WithEvents chkIsCached As JS_CheckBox
    Friend WithEvents txtFontName As JS_TextBox
    Friend WithEvents JS_Label18 As JS_Label
    Friend WithEvents chkIsPkgQty As JS_CheckBox
    Friend WithEvents chkIsViewUM As JS_CheckBox
    Friend WithEvents nudiApp As JS_NumericUpDown
    Friend WithEvents JS_Label19 As JS_Label

    '模組層
    Private _AP As JS_APSetup
    Private _FA As JS_FASetup

End Class
