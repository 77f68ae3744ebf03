''' <summary>
''' Shift Default [TSD]: The shift each employee works by default, as the documents of HT_frmEntry.
''' </summary>
Public Class HT_frmShiftDefault
    Inherits HT_frmEntry

    Public Sub New()
        SPName = "HT_spShiftDefault"
        DetailFields = {"ShiftID", "Remarks"}
        Text = "Shift Default"
    End Sub
End Class
