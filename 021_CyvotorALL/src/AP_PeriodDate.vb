Imports System.ComponentModel
Imports Cyvotor.Libs

''' <summary>
''' Period and date range of the report screens: choosing a period fills the dates from
''' AP_tblPeriodList (payroll dates with IsHRM), which may then be edited where allowed; PeriodID1/2
''' are the periods holding the two dates.
''' </summary>
Public Class AP_PeriodDate
    Inherits JS_UserControl
    ''' <summary>
    ''' Raised after a chosen period has filled both dates, not when a date is edited by hand.
    ''' </summary>
    Public Event PeriodChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    <Category("Welvotro")> Public Property IsRange() As Boolean
    <Category("Welvotro")> Public Property PeriodEnabled() As Boolean
        Get
            Return cmbPeriodID.Enabled
        End Get
        Set(ByVal value As Boolean)
            cmbPeriodID.Enabled = value
        End Set
    End Property
    <Category("Welvotro")> Public Property IsHRM() As Boolean
    <Category("Welvotro")> Public Property PeriodTitle() As String
        Get
            Return lblPeriod.Text
        End Get
        Set(ByVal value As String)
            lblPeriod.Text = value
        End Set
    End Property
    <Category("Welvotro")> Public Property Date1() As Date
        Get
            Return cldDate1.Value
        End Get
        Set(ByVal value As Date)
            cldDate1.Value = value
        End Set
    End Property
    <Category("Welvotro")> Public Property Date2() As Date
        Get
            Return cldDate2.Value
        End Get
        Set(ByVal value As Date)
            cldDate2.Value = value
        End Set
    End Property
    <Category("Welvotro")> Public Property Date1Enabled() As Boolean
        Get
            Return cldDate1.Enabled
        End Get
        Set(ByVal value As Boolean)
            cldDate1.Enabled = value
        End Set
    End Property
    <Category("Welvotro")> Public Property Date2Enabled() As Boolean
        Get
            Return cldDate2.Enabled
        End Get
        Set(ByVal value As Boolean)
            cldDate2.Enabled = value
        End Set
    End Property
    ''' <summary>
    ''' Found from the dates, not from the box. After a hand edit the periods can differ from the
    ''' one chosen, and a date in no period gives "".
    ''' </summary>
    <Browsable(False)> Public ReadOnly Property PeriodID1() As String
        Get
            Return PeriodOf(Date1, "PeriodID")
        End Get
    End Property
    <Browsable(False)> Public ReadOnly Property PeriodID2() As String
        Get
            Return PeriodOf(Date2, "PeriodID")
        End Get
    End Property

    Public Sub Data(Optional ByVal _Where As String = "")
        ' Must run before a period can be chosen. IsRange goes to the list loader.
        ComboAP.JS_sAPPeriodList(cmbPeriodID, _Where, IsRange)
    End Sub

    ''' <summary>
    ''' False, with the box marked, when nothing is chosen or the range ends before it starts.
    ''' </summary>
    Public Function BefGet() As Boolean
        If Funs.JS_fErrorPro(cmbPeriodID, 2, "") Then Return False
        ' Equal dates pass, so a one-day range is allowed.
        If Date1 > Date2 Then
            Subs.JS_sErrShow("Từ ngày phải nhỏ hơn hoặc bằng Đến ngày.")
            Return False
        End If
        Return True
    End Function

    Private Sub cmbPeriodID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPeriodID.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is chosen, as when the list is cleared, and the dates
        ' are then left as they were.
        If cmbPeriodID.SelectedIndex < 0 Then Exit Sub
        ' The chosen period's dates overwrite any dates typed before, using payroll dates when
        ' IsHRM is set.
        Date1 = cmbPeriodID.ColValue(If(IsHRM, "HRDate1", "Date1"))
        Date2 = cmbPeriodID.ColValue(If(IsHRM, "HRDate2", "Date2"))
        RaiseEvent PeriodChanged(Me, e)
    End Sub

    Private Function PeriodOf(ByVal _Date As Date, ByVal _Col As String) As Object
        ' Looks up the AP_tblPeriodList row holding the date, matching payroll dates when IsHRM is
        ' set.
        Dim _Row As DataRow = Func.AP_fPeriodOf(_Date, IsHRM)
        ' With no period for the date, YearID gets 0 so the Integer properties still convert, and
        ' every other column gets "".
        If _Row Is Nothing Then Return IIf(_Col = "YearID", 0, "")
        Return _Row(_Col)
    End Function
End Class
