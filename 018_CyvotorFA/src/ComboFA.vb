' Fills a combo control with fixed-asset rows or status rows from the database, with one overload
' for the standalone combo and one for the grid-column combo. Each routine builds a SELECT
' statement, sets display and lookup properties on the control, and calls DataLoad last, after
' SQLSource is assigned. The grid-column versions set the same properties except SQLException.
Imports Cyvotor.Libs
Public Module ComboFA
    Public Sub JS_sFAAssetList(ByRef cmb As Cyvotor.Libs.JS_ComboEx, Optional _Where As String = "", Optional _IsLocked As Boolean = False)
        Dim OrderBy As String = " ORDER BY AssetID"
        Dim Where As String = ""
        ' _Where is pasted into the SQL as raw text after WHERE, so the caller must supply a
        ' complete valid condition. An empty string adds no WHERE at all.
        If (_Where <> "") Then Where = " WHERE " & _Where
        If (_IsLocked) Then
            ' The IIf picks AND when a WHERE already exists. For example, _Where "Dept=1" with
            ' _IsLocked True gives "SELECT * FROM FA_tblAssetList WHERE Dept=1 AND (IsLocked=0)
            ' ORDER BY AssetID". Note that True keeps only rows whose IsLocked is 0.
            Where = IIf(Where <> "", Where & " AND ", " WHERE ") & "(IsLocked=0)"
        End If
        Dim strSQL As String = "SELECT * FROM FA_tblAssetList" & Where & OrderBy 'You can change SQL do you want
        With cmb
            'Set Propetis
            .ColumnShow = 2
            .ColumnHeadersVisible = True
            .FillterVisible = True
            .RowHeadersVisible = True
            .SQLValueMember = "AssetID"
            .SQLException = ""
            .SQLSearchID = "FAL"
            .SQLSource = strSQL
            .DataLoad()
        End With
    End Sub
    Public Sub JS_sFAStatusList(ByRef cmb As Cyvotor.Libs.JS_ComboEx)
        ' The status list takes no filter and always loads every row, ordered by StatusID.
        Dim strSQL As String = "SELECT * FROM FA_tblStatusList ORDER BY StatusID" 'You can change SQL do you want
        With cmb
            'Set Propetis
            .ColumnShow = 2
            .ColumnHeadersVisible = True
            .FillterVisible = True
            .RowHeadersVisible = True
            .SQLValueMember = "StatusID"
            .SQLException = ""
            .SQLSearchID = ""
            .SQLSource = strSQL
            .DataLoad()
        End With
    End Sub

    '_____JS_GridColComboEx________________________________________________________________________
    Public Sub JS_sFAAssetList(ByRef cmb As Cyvotor.Libs.JS_GridColComboEx, Optional _Where As String = "", Optional _IsLocked As Boolean = False)
        ' Builds the same WHERE and ORDER BY as the standalone combo overload above.
        Dim OrderBy As String = " ORDER BY AssetID"
        Dim Where As String = ""
        If (_Where <> "") Then Where = " WHERE " & _Where
        If (_IsLocked) Then
            Where = IIf(Where <> "", Where & " AND ", " WHERE ") & "(IsLocked=0)"
        End If
        Dim strSQL As String = "SELECT * FROM FA_tblAssetList" & Where & OrderBy 'You can change SQL do you want
        With cmb
            'Set Propetis
            .ColumnShow = 2
            .ColumnHeadersVisible = True
            .FillterVisible = True
            .RowHeadersVisible = True
            .SQLValueMember = "AssetID"
            .SQLSearchID = "FAL"
            .SQLSource = strSQL
            .DataLoad()
        End With
    End Sub
    Public Sub JS_sFAStatusList(ByRef cmb As Cyvotor.Libs.JS_GridColComboEx)
        Dim strSQL As String = "SELECT * FROM FA_tblStatusList ORDER BY StatusID" 'You can change SQL do you want
        With cmb
            'Set Propetis
            .ColumnShow = 2
            .ColumnHeadersVisible = True
            .FillterVisible = True
            .RowHeadersVisible = True
            .SQLValueMember = "StatusID"
            ' An empty SQLSearchID is used here, unlike "FAL" for the asset list.
            .SQLSearchID = ""
            .SQLSource = strSQL
            .DataLoad()
        End With
    End Sub

End Module
