''' <summary>
''' Loads the parameter list of one step, keyed by SRowID, from AP_spCyvotorSVRSub_Get into the
''' parallel ParaName and ParaValue arrays, where index i of each comes from the same row. Each
''' value is converted by its ParaType code: 2 to date, 3 to decimal, 4 to boolean, and any other
''' code is left as returned. If no rows come back, both arrays keep their initial empty value.
''' </summary>
Public Class JS_SVRS
    Public Property SRowID As String
    Public Property ParaName As String() = {}
    Public Property ParaValue As Object() = {}
    Public Property Data As DataTable
    Public Property iCount As Integer = 0

    Public Sub Load()
        Data = Cyvotor.Libs.Data.JS_fReturnDataTable("AP_spCyvotorSVRSub_Get", {"@SRowID"}, {SRowID}, True)
        iCount = Data.Rows.Count
        If iCount <= 0 Then Exit Sub

        'fill to parameter
        ReDim _ParaName(iCount - 1)
        ReDim _ParaValue(iCount - 1)
        Dim i As Int32
        For i = 0 To iCount - 1
            ParaName(i) = Data.Rows(i)("ParaName")

            Dim PaType = Data.Rows(i)("ParaType")
            Select Case PaType
                Case 2  'date
                    ParaValue(i) = CDate(Data.Rows(i)("ParaValue"))
                Case 3  'decimal
                    ParaValue(i) = CDec(Data.Rows(i)("ParaValue"))
                Case 4  'boolean
                    ParaValue(i) = CBool(Data.Rows(i)("ParaValue"))
                Case Else
                    ParaValue(i) = Data.Rows(i)("ParaValue")
            End Select
        Next

    End Sub


End Class
