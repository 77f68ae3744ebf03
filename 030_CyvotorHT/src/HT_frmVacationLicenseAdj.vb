''' <summary>
''' Vacation License Adj [TVAD]: The leave days added to (or taken from) each employee, as the documents of HT_frmEntry.
''' </summary>
Public Class HT_frmVacationLicenseAdj
    Inherits HT_frmEntry

    Public Sub New()
        SPName = "HT_spVacationLicenseAdj"
        DetailFields = {"DayAdj", "Remarks"}
        Text = "Vacation License Adj"
    End Sub
End Class
