''' <summary>
''' Shift Register [TSS]: The shift each employee works from Date1 to Date2, as the documents of HT_frmEntry.
''' </summary>
Public Class HT_frmShiftRegister
    Inherits HT_frmEntry

    Public Sub New()
        SPName = "HT_spShiftRegister"
        DetailFields = {"Date1", "Date2", "ShiftID", "Remarks"}
        Text = "Shift Register"
    End Sub
End Class
