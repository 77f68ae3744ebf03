' Holds branch, transporter, date-range and filter values that DataLoad passes to
' JS_fReturnDataTable under the name IV_spIERequiredTruck_View, storing the returned table in
' DataList, so set the properties before calling DataLoad.
Imports Cyvotor.Libs.Data

Public Class IV_clsTransporter
    Public Property DataList As DataTable
    Public Property BranchID As String
    Public Property TransporterID As String
    Public Property Date1 As Date
    Public Property Date2 As Date
    Public Property Fillter As Byte
    Public Sub DataLoad()
        ' Each name here pairs with the value at the same index in aData, so both arrays must keep
        ' the same order and length.
        Dim aFields() As String = {"@BranchID", "@TransporterID", "@Date1", "@Date2", "@Fillter"}
        Dim aData() As Object = {BranchID, TransporterID, Date1, Date2, Fillter}
        If DataList Is Nothing Then DataList = New DataTable
        DataList = JS_fReturnDataTable("IV_spIERequiredTruck_View", aFields, aData, True)
    End Sub
End Class
