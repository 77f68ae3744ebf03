' Decides whether the current user may work on a given date. The constructor loads the user's
' iLocked, iDate1 and iDate2 settings, and Check compares a date's distance from today against
' them. Admins and unlocked users are never blocked.
Imports System.Data.SqlClient

Public Class JS_DateLocked
    Public Property iLocked
    Public Property iDate1
    Public Property iDate2
    Public Sub New()
        Call DataGet()
    End Sub
    Private Sub DataGet()
        Dim _dt As New DataTable
        Dim _SQL As String = "SELECT * FROM AP_tblDateLocked WHERE (UserID=@UserID)"
        _dt = Data.JS_fReturnDataTable(_SQL, New String() {"@UserID"}, New Object() {Common.JS_UserID}, False)

        If _dt.Rows.Count > 0 Then
            iLocked = _dt.Rows(0)("iLocked")
            iDate1 = _dt.Rows(0)("iDate1")
            iDate2 = _dt.Rows(0)("iDate2")
        Else
            ' With no row for the user, locking is off. The 10-day windows apply only once iLocked
            ' is set positive.
            iLocked = 0
            iDate1 = 10
            iDate2 = 10
        End If
    End Sub
    Public Function Check(ByVal _Date As DateTime) As Boolean
        Dim iNum As Integer

        If iLocked <= 0 Then Return True
        If Common.JS_IsAdmin = True Then Return True

        ' Positive for past dates. For example, a date 12 days back gives 12, which is over an
        ' iDate1 of 10, so it is refused. A date 11 days ahead gives -11, below -10, and is also
        ' refused.
        iNum = DateDiff(DateInterval.Day, _Date, Today())

        If iNum > iDate1 Then
            Return False
        ElseIf iNum < -iDate2 Then

            Return False
        End If

        Return True
    End Function
End Class
