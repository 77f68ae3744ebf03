''' <summary>
''' Item Time C [TPC]: Time work of each employee of a department (work days and hours), as the documents of HT_frmEntry.
''' </summary>
Public Class HT_frmItemTimeC
    Inherits HT_frmEntry

    Public Sub New()
        SPName = "HT_spItemTimeC"
        DetailFields = {"WorkDay", "WorkHour", "Remarks"}
        Text = "Item Time C"
    End Sub
End Class
