''' <summary>
''' Loads a configuration table from "AP_spConfig_Load" when constructed and reports whether a
''' transaction ID is visible, which it is unless its matching row is marked disabled.
''' </summary>
Public Class AP_clsConfig

#Region "Class Properties"
    Property Data As DataTable

#End Region

#Region "New"
    Sub New()
        DataLoad()
    End Sub
#End Region

#Region "Data Function"
    Sub DataLoad()
        If Data Is Nothing Then Data = New DataTable
        Data = JS_fReturnDataTable("AP_spConfig_Load", True)
    End Sub
#End Region

#Region "Event Function"
    Function IsVisible(_TransID As String) As Boolean
        ' An empty table triggers a reload, so data added after construction can still be found.
        If Data Is Nothing OrElse Data.Rows.Count <= 0 Then DataLoad()

        If Data.Rows.Count > 0 Then
            Dim g = From row In Data
                    Let TransID = row.Field(Of String)("TransID")
                    Let IsDisable = row.Field(Of Boolean)("IsDisable")
                    Where TransID.Equals(_TransID)
                    Select TransID, IsDisable

            If g.Count > 0 Then
                ' With duplicate rows for one TransID, only the first decides.
                Return Not g.ElementAtOrDefault(0).IsDisable
            Else
                ' IDs with no configuration row count as visible.
                Return True
            End If
        Else
            Return True
        End If
    End Function
#End Region

End Class
