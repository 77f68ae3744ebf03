Imports System.ComponentModel
Imports Cyvotor.Libs

''' <summary>
''' Report year and its date range (payroll dates with IsHRM); the periods, quarters and years of
''' the two dates come from AP_tblPeriodList.
''' </summary>
Public Class AP_YearDate
    Inherits JS_UserControl
    ''' <summary>
    ''' When True, choosing a year fills the dates from HRDate1 and HRDate2, and the periods of the
    ''' dates are looked up by payroll dates too.
    ''' </summary>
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
    ''' Period, quarter and year follow Date1 and Date2 through PeriodOf, not the chosen year, so
    ''' they match the dates even after a hand edit.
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
    <Browsable(False)> Public ReadOnly Property QuarterID1() As String
        Get
            Return PeriodOf(Date1, "QuarterID")
        End Get
    End Property
    <Browsable(False)> Public ReadOnly Property QuarterID2() As String
        Get
            Return PeriodOf(Date2, "QuarterID")
        End Get
    End Property
    <Browsable(False)> Public ReadOnly Property Year1() As Integer
        Get
            Return PeriodOf(Date1, "YearID")
        End Get
    End Property
    <Browsable(False)> Public ReadOnly Property Year2() As Integer
        Get
            Return PeriodOf(Date2, "YearID")
        End Get
    End Property

    Public Sub Data()
        ' Loads the year box. Run it before a year can be chosen and its dates filled.
        ComboAP.JS_sAPYearList(cmbYearID)
    End Sub

    ''' <summary>
    ''' False, with the box marked, when nothing is chosen or the range ends before it starts.
    ''' </summary>
    Public Function BefGet() As Boolean
        ' With no year chosen, JS_fErrorPro returns True and marks the box, and the check fails.
        If Funs.JS_fErrorPro(cmbYearID, 2, "") Then Return False
        ' A range of one day passes; only a Date1 after Date2 fails.
        If Date1 > Date2 Then
            Subs.JS_sErrShow("Từ ngày phải nhỏ hơn hoặc bằng Đến ngày.")
            Return False
        End If
        Return True
    End Function

    Private Sub cmbYearID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbYearID.SelectedIndexChanged
        ' Index -1 means no year is chosen, so the dates are left as they are.
        If cmbYearID.SelectedIndex < 0 Then Exit Sub
        ' The year's dates overwrite any typed ones. Date1Enabled and Date2Enabled only decide
        ' whether they can be edited afterwards.
        Date1 = cmbYearID.ColValue(If(IsHRM, "HRDate1", "Date1"))
        Date2 = cmbYearID.ColValue(If(IsHRM, "HRDate2", "Date2"))
    End Sub

    Private Function PeriodOf(ByVal _Date As Date, ByVal _Col As String) As Object
        Dim _Row As DataRow = Func.AP_fPeriodOf(_Date, IsHRM)
        ' When no period holds the date, YearID falls back to 0 so Year1 and Year2 still convert
        ' to Integer, and the other columns fall back to "".
        If _Row Is Nothing Then Return IIf(_Col = "YearID", 0, "")
        Return _Row(_Col)
    End Function
End Class
