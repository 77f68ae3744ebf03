' Loads a session's return-asset rows from a stored procedure, merges them into _dtD and shows
' that table in the detail grid.
Imports Cyvotor.Libs
Imports Cyvotor.Dock
Imports DevComponents.DotNetBar
Partial Public Class FA_frmReturnAsset
    Inherits JS_Form

    Private Sub LoadFAB(ByVal _SessionID As String)
        Dim tableB As New DataTable

        tableB = Data.JS_fReturnDataTable("FA_spReturnAsset_Get", _
                            New String() {"@SessionID"}, _
                            New Object() {_SessionID}, _
                            True)

        ' Ignore drops incoming columns that _dtD lacks; True keeps pending edits in rows that
        ' match.
        _dtD.Merge(tableB, True, MissingSchemaAction.Ignore)
        dgvDetail.DataSource = _dtD

    End Sub
End Class
