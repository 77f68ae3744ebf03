Imports System.ComponentModel
Imports Cyvotor.Libs

''' <summary>
''' From-period and to-period of AP_tblPeriodList; the dates (payroll dates with IsHRM), quarters and
''' years are those of the two periods.
''' </summary>
Public Class AP_Period
    Inherits JS_UserControl
    ''' <summary>
    ''' When True, Date1 and Date2 come from the HRDate1 and HRDate2 columns of the chosen periods.
    ''' </summary>
    <Category("Welvotro")> Public Property IsHRM() As Boolean
    <Category("Welvotro")> Public Property IsRange() As Boolean
    <Category("Welvotro")> Public Property PeriodTitle1() As String
        Get
            Return lblPeriod1.Text
        End Get
        Set(ByVal value As String)
            lblPeriod1.Text = value
        End Set
    End Property
    <Category("Welvotro")> Public Property PeriodTitle2() As String
        Get
            Return lblPeriod2.Text
        End Get
        Set(ByVal value As String)
            lblPeriod2.Text = value
        End Set
    End Property
    <Category("Welvotro")> Public Property PeriodID1() As String
        Get
            Return cmbPeriodID1.Text
        End Get
        Set(ByVal value As String)
            cmbPeriodID1.Text = value
        End Set
    End Property
    <Category("Welvotro")> Public Property PeriodID2() As String
        Get
            Return cmbPeriodID2.Text
        End Get
        Set(ByVal value As String)
            cmbPeriodID2.Text = value
        End Set
    End Property
    <Browsable(False)> Public ReadOnly Property Date1() As Date
        Get
            Return cmbPeriodID1.ColValue(If(IsHRM, "HRDate1", "Date1"))
        End Get
    End Property
    <Browsable(False)> Public ReadOnly Property Date2() As Date
        Get
            Return cmbPeriodID2.ColValue(If(IsHRM, "HRDate2", "Date2"))
        End Get
    End Property
    ''' <summary>
    ''' QuarterID and YearID come from the rows of the two boxes, so the first of each pair follows
    ''' the from-period and the second the to-period.
    ''' </summary>
    <Browsable(False)> Public ReadOnly Property QuarterID1() As String
        Get
            Return cmbPeriodID1.ColValue("QuarterID")
        End Get
    End Property
    <Browsable(False)> Public ReadOnly Property QuarterID2() As String
        Get
            Return cmbPeriodID2.ColValue("QuarterID")
        End Get
    End Property
    <Browsable(False)> Public ReadOnly Property Year1() As Integer
        Get
            Return cmbPeriodID1.ColValue("YearID")
        End Get
    End Property
    <Browsable(False)> Public ReadOnly Property Year2() As Integer
        Get
            Return cmbPeriodID2.ColValue("YearID")
        End Get
    End Property

    ''' <summary>
    ''' Fills both boxes with the same filter and IsRange. The dates, quarters and years are read
    ''' from their rows, so this must run before any of them is used.
    ''' </summary>
    Public Sub Data(Optional ByVal _Where As String = "")
        ComboAP.JS_sAPPeriodList(cmbPeriodID1, _Where, IsRange)
        ComboAP.JS_sAPPeriodList(cmbPeriodID2, _Where, IsRange)
    End Sub

    ''' <summary>
    ''' False, with the box marked, when a period is missing or the to-period comes first.
    ''' </summary>
    Public Function BefGet() As Boolean
        ' Each box must hold a period. A True result from JS_fErrorPro marks the box and stops the
        ' check.
        If Funs.JS_fErrorPro(cmbPeriodID1, 2, "") Then Return False
        If Funs.JS_fErrorPro(cmbPeriodID2, 2, "") Then Return False
        ' Codes are compared as text, so equal periods pass and the order holds only while codes
        ' sort like periods. For example, "2024-02" comes before "2024-10", but "2" would come
        ' after "10".
        If String.Compare(PeriodID1, PeriodID2) > 0 Then
            Subs.JS_sErrShow("Từ kỳ phải nhỏ hơn hoặc bằng Đến kỳ.")
            Return False
        End If
        Return True
    End Function
End Class
