''' <summary>
''' Time Sheet [TSM]: The time sheet of each employee of a department, as the documents of HT_frmEntry.
''' </summary>
Public Class HT_frmTimeSheet
    Inherits HT_frmEntry

    Public Sub New()
        SPName = "HT_spTimeSheet"
        DetailFields = {"WorkDay", "WorkHour", "OTHour", "Remarks"}
        Text = "Time Sheet"
    End Sub
End Class
