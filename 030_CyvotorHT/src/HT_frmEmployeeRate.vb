''' <summary>
''' Employee Rate [TSR]: The rates of each employee that the time master applies (HT_spTimeMaster_Post @IsRateUpdate), as the documents of HT_frmEntry.
''' </summary>
Public Class HT_frmEmployeeRate
    Inherits HT_frmEntry

    Public Sub New()
        SPName = "HT_spEmployeeRate"
        DetailFields = {"SkilledRate", "BonusRate", "AbcRate", "Remarks"}
        Text = "Employee Rate"
    End Sub
End Class
