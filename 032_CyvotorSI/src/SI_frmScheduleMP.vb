''' <summary>
''' Lịch Kế hoạch triển khai (SIS3): the purchase, production and processing lines of the master plans by date; a
''' double click opens the plan.
''' </summary>
Public Class SI_frmScheduleMP
    Inherits SI_frmSchedule

    Public Sub New()
        MyBase.New()
        _SP = "SI_spScheduleMP_Find" : _DocMenuID = "SMP"
        Text = "Lịch Kế hoạch triển khai"
    End Sub
End Class
