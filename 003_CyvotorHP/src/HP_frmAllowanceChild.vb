' A dialog that collects a month range, an amount and a date, which the caller reads through the
' read-only properties. Loading sets the defaults: months 0 to 180, a zero minimum on all three
' number boxes, and today's date. The add button runs BefSave and sets DialogResult to OK only
' when it passes, so invalid input leaves the dialog open.
Imports Cyvotor.Libs
Imports Cyvotor.Libs.Common
Imports Cyvotor.Libs.Funs

Public Class HP_frmAllowanceChild
#Region " Property "
    Public ReadOnly Property Month1() As Decimal
        Get
            Return nudMonth1.Value
        End Get
    End Property
    Public ReadOnly Property Month2() As Decimal
        Get
            Return nudMonth2.Value
        End Get
    End Property
    Public ReadOnly Property Amount() As Decimal
        Get
            Return nudAmount.Value
        End Get
    End Property
    Public ReadOnly Property Date2() As DateTime
        Get
            Return cldDate.Value
        End Get
    End Property
#End Region

#Region " Init form "
    Private Sub Me_Load(Sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        nudAmount.Minimum = 0
        nudMonth1.Minimum = 0
        nudMonth2.Minimum = 0
        nudMonth1.Value = 0
        ' With the defaults, the range 0 to 180 passes BefSave, while raising the start to 200
        ' would fail the start-not-above-end check.
        nudMonth2.Value = 180
        cldDate.Value = Today
        Status = 1 'JS_Form
        JS_ActionBar1.AddEnable = True
        JS_ActionBar1.CloseEnable = True
    End Sub
#End Region
        
#Region " Save "
    Private Function BefSave() As Boolean
        ' Clearing first drops error marks left by an earlier failed attempt.
        AP_Err.Clear()
        BefSave = True
        ' Or, not OrElse, so both checks run on every save attempt.
        If JS_fErrorPro(nudMonth2, 2, "") Or JS_fErrorPro(nudAmount, 2, "") Then BefSave = False
        If nudMonth1.Value > nudMonth2.Value Then
            AP_Err.SetError(nudMonth1, "Từ phải <= Đến")
            AP_Err.SetError(nudMonth2, "Đến phải >= Từ")
            BefSave = False
        End If
    End Function

    Private Sub JS_ActionBar1_AddClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles JS_ActionBar1.AddClick
        ' On failure DialogResult stays unset, so the caller does not receive OK.
        If Not BefSave() Then Exit Sub

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
#End Region 'Save

End Class
