''' <summary>
''' Item Time S [TPS]: Time work of each employee of a department (work days and hours), as the documents of HT_frmEntry.
''' </summary>
Public Class HT_frmItemTimeS
    Inherits HT_frmEntry

    Public Sub New()
        SPName = "HT_spItemTimeS"
        DetailFields = {"WorkDay", "WorkHour", "Remarks"}
        Text = "Item Time S"
    End Sub
End Class
