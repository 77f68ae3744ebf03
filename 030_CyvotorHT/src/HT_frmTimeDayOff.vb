''' <summary>
''' Time Day Off [TDO]: The days off of each employee, from Date1 to Date2, with their exception code, as the documents of HT_frmEntry.
''' </summary>
Public Class HT_frmTimeDayOff
    Inherits HT_frmEntry

    Public Sub New()
        SPName = "HT_spTimeDayOff"
        DetailFields = {"Date1", "Date2", "ExceptionID", "Remarks"}
        Text = "Time Day Off"
    End Sub
End Class
