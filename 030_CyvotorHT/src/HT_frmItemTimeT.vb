''' <summary>
''' Item Time T [TPT]: Time work of each employee of a department (work days and hours), as the documents of HT_frmEntry.
''' </summary>
Public Class HT_frmItemTimeT
    Inherits HT_frmEntry

    Public Sub New()
        SPName = "HT_spItemTimeT"
        DetailFields = {"WorkDay", "WorkHour", "Remarks"}
        Text = "Item Time T"
    End Sub
End Class
