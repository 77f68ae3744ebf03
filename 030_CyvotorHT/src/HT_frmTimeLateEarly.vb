''' <summary>
''' Time Late Early [TLE]: The minutes each employee came late or left early, as the documents of HT_frmEntry.
''' </summary>
Public Class HT_frmTimeLateEarly
    Inherits HT_frmEntry

    Public Sub New()
        SPName = "HT_spTimeLateEarly"
        DetailFields = {"LateMinute", "EarlyMinute", "Remarks"}
        Text = "Time Late Early"
    End Sub
End Class
