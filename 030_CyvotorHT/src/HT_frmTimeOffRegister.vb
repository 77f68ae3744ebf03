''' <summary>
''' Time Off Register [TOR]: The hours off each employee takes against overtime, from Date1 to Date2, as the documents of HT_frmEntry.
''' </summary>
Public Class HT_frmTimeOffRegister
    Inherits HT_frmEntry

    Public Sub New()
        SPName = "HT_spTimeOffRegister"
        DetailFields = {"Date1", "Date2", "OffHour", "Remarks"}
        Text = "Time Off Register"
    End Sub
End Class
