' Declares the controls and disposal logic of a form derived from JS_Form, as one part of a
' partial class whose other parts hold the rest of its code. The constructor runs
' InitializeComponent, Dispose releases the components container before handing off to the base
' form, and the Friend WithEvents fields hold the controls so event handlers can attach to them.
' Option Strict Off permits late binding and implicit narrowing conversions throughout this part.
Option Strict Off
Option Explicit On

Imports Cyvotor.Libs

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class HR_frmSetup
    Inherits Cyvotor.Libs.JS_Form

    ''' <summary>
    ''' InitializeComponent must run first, since the WithEvents control fields stay Nothing until
    ''' something assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes MyBase.Dispose run even if disposing the container throws.
        Try
            ' When disposing is False, as on the finalizer path, managed components are left
            ' alone, and components may be Nothing if no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new control to a WithEvents field moves its Handles-clause handlers to that
    ''' control, and Friend lets other code in the assembly reach the controls.
    ''' </summary>
    Friend WithEvents JS_Label35 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkiBranch As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents nudVLYearSave As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label34 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudVLYearBal As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label33 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbiDayOff As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents cmbiUF As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents cmbiPITFree As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents txtiUnion As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtiPITFree As Cyvotor.Libs.JS_TextBox
    Friend WithEvents txtiDayOff As Cyvotor.Libs.JS_TextBox
    Friend WithEvents JS_GroupBox6 As Cyvotor.Libs.JS_GroupBox
    Friend WithEvents cmbPITAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label30 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbUFAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label7 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbJLAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label29 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbHIAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label6 As Cyvotor.Libs.JS_Label
    Friend WithEvents cmbSIAcctID As Cyvotor.Libs.JS_ComboEx
    Friend WithEvents JS_Label5 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsBonusCalcTG As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsSumBonusRate As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents nudiVLYearCalc As Cyvotor.Libs.JS_NumericUpDown
    ''' <summary>
    ''' ToolTip1 is the only standard Windows Forms control here, and the others come from
    ''' Cyvotor.Libs.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents JS_Label22 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsNullTimeIn As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents chkIsNullTimeOut As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents btnPeriodLocked As Cyvotor.Libs.JS_Button
    Friend WithEvents nudiYearSN As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label23 As Cyvotor.Libs.JS_Label
    Friend WithEvents chkIsSkill2Bonus As Cyvotor.Libs.JS_CheckBox
    Friend WithEvents nudMaxSalaryJL As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label25 As Cyvotor.Libs.JS_Label
    Friend WithEvents nudMaxSalaryHI As Cyvotor.Libs.JS_NumericUpDown
    Friend WithEvents JS_Label24 As Cyvotor.Libs.JS_Label

    ''' <summary>
    ''' Private, unlike the controls, so only code inside this class can read or replace it.
    ''' </summary>
    Private _HR As JS_HRSetup

End Class
