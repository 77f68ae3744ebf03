''' <summary>
''' Time Sheet Check [TZM]: checks the time sheets of the period, as HT_frmTimeCheck.
''' </summary>
Public Class HT_frmTimeSheetCheck
    Inherits HT_frmTimeCheck

    Public Sub New()
        SPName = "HT_spTimeSheetCheck_Post"
        Text = "Time Sheet Check"
    End Sub
End Class
