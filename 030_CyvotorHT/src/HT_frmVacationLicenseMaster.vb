''' <summary>
''' Vacation License Master [TVM]: The leave days of the year of each employee, and those for seniority, as the documents of HT_frmEntry.
''' </summary>
Public Class HT_frmVacationLicenseMaster
    Inherits HT_frmEntry

    Public Sub New()
        SPName = "HT_spVacationLicenseMaster"
        DetailFields = {"DayYear", "DaySeniority", "Remarks"}
        Text = "Vacation License Master"
    End Sub
End Class
